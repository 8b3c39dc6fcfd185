' Uses Form1 as a person would: the palette's mouse events, the buttons, the menu and the windows
' they open. The USB board stand-in writes each call to standard output, which the tests read.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Receives everything written to Console, so each USB board call is one line here.
    ''' </summary>
    Private ReadOnly board As New StringWriter
    Private ReadOnly f As New Form1

    Public Sub New()
        ' Output is redirected before Show, because showing the form logs Initialize, and the
        ' first test expects that to be the only line.
        Console.SetOut(board)
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Calls() As String()
        ' Splits the whole buffer each time, so the result holds every call since construction; a
        ' test that wants only new calls skips a count taken earlier.
        Return board.ToString.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Sub Mouse(c As Control, name As String, button As MouseButtons, x As Integer, y As Integer)
        ' Calls the protected OnMouseDown, OnMouseMove or OnMouseUp by reflection, so the form's
        ' handlers run as if a real mouse acted: one click, no wheel delta, at x and y inside c.
        GetType(Control).GetMethod("OnMouse" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    ' Drags a palette piece with the left button and lets it go over the cell.
    Private Sub Drop(piece As PictureBox, cell As PictureBox)
        Mouse(piece, "Down", MouseButtons.Left, 30, 30)
        ' The drag is expected to add a copy of the piece as the form's last control, and the rest
        ' of the drag goes to that copy.
        Dim copy As Control = f.Controls(f.Controls.Count - 1)
        ' Move coordinates are relative to the copy, and the grab point is 30,30. A shift of
        ' cell.Left+5-copy.Left puts a copy that follows the pointer 5 pixels inside the cell. For
        ' example, with cell.Left 200 and copy.Left 40, x is 195.
        Mouse(copy, "Move", MouseButtons.Left, 30 + cell.Left + 5 - copy.Left, 30 + cell.Top + 5 - copy.Top)
        Mouse(copy, "Up", MouseButtons.Left, 30, 30)
    End Sub

    ' Does act, and answers the window that it opens (a message box or Form2) from a timer.
    Private Sub Answer(act As Action, reply As Action(Of Form))
        Dim answered As Boolean = False
        Dim t As New Timer With {.Interval = 50}
        ' A modal window blocks act, but timer ticks still run inside its message loop, so the
        ' reply is made from here.
        AddHandler t.Tick, Sub()
                               Dim w As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o IsNot f AndAlso o.Visible)
                               If w IsNot Nothing Then
                                   ' The timer is stopped before reply so that it cannot fire
                                   ' again while reply closes the window or answers it.
                                   t.Stop()
                                   reply(w)
                                   answered = True
                               End If
                           End Sub
        t.Start()
        act()
        Dim limit As Date = Now.AddSeconds(30)
        ' Covers windows that open after act returns, such as a message shown when a timer-driven
        ' run ends. The test fails if nothing opens within 30 seconds.
        Do Until answered OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        t.Dispose()
        Assert.True(answered)
    End Sub

    ' Does act and closes the message box that it opens; returns the message.
    Private Function Message(act As Action) As String
        Dim text As String = Nothing
        Answer(act, Sub(w)
                        ' Reads the text from a private msgbox_text field of the message box
                        ' window's own type. A window without that field makes GetField return
                        ' Nothing, and the test fails.
                        text = CStr(w.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w))
                        w.Close()
                    End Sub)
        Return text
    End Function

    ' Up from the start, right, up, left, up, up, and right into an empty cell on the top row.
    Private Sub LayCourse()
        ' Cells are numbered row by row, five to a row. Box17 is 17\5 = row 3 and 17 Mod 5 =
        ' column 2, counting from 0.
        Drop(f.PictureBox10, f.Box17)
        Drop(f.PictureBox6, f.Box18)
        Drop(f.PictureBox4, f.Box13)
        Drop(f.PictureBox13, f.Box12)
        Drop(f.PictureBox1, f.Box7)
        Drop(f.PictureBox8, f.Box2)
    End Sub

    ' Up from the start, left, and over two crossings off the left edge; a right turn stands above
    ' the second crossing.
    Private Sub LayCrossings()
        ' Clears the board first, so any earlier course does not join these pieces.
        f.Button2.PerformClick()
        Drop(f.PictureBox4, f.Box17)
        Drop(f.PictureBox1, f.Box16)
        Drop(f.PictureBox2, f.Box15)
        Drop(f.PictureBox8, f.Box10)
    End Sub

    <Fact>
    Public Sub StartShowsTheBoardAndClosingReleasesTheUsbBoard()
        Assert.Equal("実験装置", f.Text)
        Assert.Equal({"設定", "ヘルプ"}, f.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
        Assert.Equal("移動にかかる時間", f.Menu.MenuItems(0).MenuItems(0).Text)
        ' Cells are looked up by name, so all 25 names from Box0 to Box24 must exist.
        Dim cells As Control() = Enumerable.Range(0, 25).Select(Function(n) f.Controls("Box" & n)).ToArray
        For n As Integer = 0 To 24
            ' n Mod 5 is the first cell of the same column, and n - n Mod 5 is the first cell of
            ' the same row. For n = 17, those are Box2 and Box15.
            Assert.Equal(cells(n Mod 5).Left, cells(n).Left)
            Assert.Equal(cells(n - n Mod 5).Top, cells(n).Top)
        Next
        For n As Integer = 1 To 4
            Assert.InRange(cells(n).Left - cells(n - 1).Left, 60, 80)
            Assert.InRange(cells(5 * n).Top - cells(5 * n - 5).Top, 60, 80)
        Next
        Dim grid As Rectangle = Rectangle.Union(cells(0).Bounds, cells(24).Bounds)
        Dim pieces As Control() = Enumerable.Range(1, 13).Select(Function(n) f.Controls("PictureBox" & n)).ToArray
        For Each p As PictureBox In pieces
            Assert.True(p.Visible AndAlso p.Image IsNot Nothing)
            Assert.False(p.Bounds.IntersectsWith(grid))
            ' The match includes p itself, so exactly one match means no other piece overlaps it.
            Assert.Single(pieces, Function(q) q.Bounds.IntersectsWith(p.Bounds))
        Next
        For Each b As Button In {f.Button3, f.Button1, f.Button2}
            Assert.True(b.Visible AndAlso f.ClientRectangle.Contains(b.Bounds))
        Next
        Assert.Equal({"テスト", "スタート"}, {f.Button3.Text, f.Button1.Text})
        Assert.Equal({"USBit.Initialize(0, 0)"}, Calls())
        f.Close()
        Assert.Equal("USBit.Destroy(0)", Calls.Last)
    End Sub

    <Fact>
    Public Sub DroppedPieceShowsAndOneAboveTheStartThatCannotBeEnteredIsRefused()
        Drop(f.PictureBox5, f.Box7)
        ' The cell shows the same Image object as the palette piece, not a copy of it.
        Assert.Same(f.PictureBox5.Image, f.Box7.Image)
        ' The same piece that Box7 accepted is refused in Box17, so the check depends on where the
        ' cell is.
        Assert.Equal("パネルがつながるように、配置してください", Message(Sub() Drop(f.PictureBox5, f.Box17)))
        Assert.Null(f.Box17.Image)
        ' With nothing placed next to the start, the dry run stops at once.
        Assert.Equal("上から5 左に3 番目で止まりました", Message(AddressOf f.Button3.PerformClick))
    End Sub

    <Fact>
    Public Sub RightClickEmptiesACell()
        Drop(f.PictureBox1, f.Box17)
        ' A right-button press on a cell empties it without any drag.
        Mouse(f.Box17, "Down", MouseButtons.Right, 5, 5)
        Assert.Null(f.Box17.Image)
        Assert.Equal("上から5 左に3 番目で止まりました", Message(AddressOf f.Button3.PerformClick))
    End Sub

    <Fact>
    Public Sub ClearEmptiesEveryCell()
        LayCourse()
        f.Button2.PerformClick()
        Assert.All(Enumerable.Range(0, 25), Sub(n) Assert.Null(CType(f.Controls("Box" & n), PictureBox).Image))
        Assert.Equal("上から5 左に3 番目で止まりました", Message(AddressOf f.Button3.PerformClick))
    End Sub

    <Fact>
    Public Sub DryRunFollowsTheCourseToItsEndItsLastCellOrAPieceThatDoesNotConnect()
        LayCourse()
        ' Button3's caption is checked while the run is still going. PerformClick returns before
        ' the run ends, and Answer then waits for the message box.
        Assert.Equal("上から1 左に3 番目で止まりました", Message(Sub()
                                                           f.Button3.PerformClick()
                                                           Assert.Equal("ストップ", f.Button3.Text)
                                                       End Sub))
        Assert.Equal("テスト", f.Button3.Text)
        f.Button2.PerformClick()
        ' Four straight pieces run up column 2 from Box17 to the top edge, which gives the message
        ' for a completed course.
        For Each cell As PictureBox In {f.Box17, f.Box12, f.Box7, f.Box2}
            Drop(f.PictureBox2, cell)
        Next
        Assert.Equal("走りきってます", Message(AddressOf f.Button3.PerformClick))
        Drop(f.PictureBox9, f.Box17)
        Drop(f.PictureBox4, f.Box18)
        ' The piece in Box18 does not connect. That cell is row 3 and column 3 from 0, and the
        ' message gives both as 4.
        Assert.Equal("上から4 左に4の所が、間違ってます", Message(AddressOf f.Button3.PerformClick))
        LayCrossings()
        Assert.Equal("走りきってます", Message(AddressOf f.Button3.PerformClick))
        ' A second click during the run stops it without a message, so Message is not used here.
        f.Button3.PerformClick()
        f.Button3.PerformClick()
        Assert.False(f.Timer2.Enabled)
        Assert.Equal("テスト", f.Button3.Text)
    End Sub

    <Fact>
    Public Sub RunDrivesTheVehicleAlongTheCourseAndStopStopsIt()
        LayCourse()
        Assert.Equal("走り終わりました", Message(AddressOf f.Button1.PerformClick))
        Assert.Equal({"Initialize(0, 0)", "Forward(0)", "ForRight(0)", "ForLeft(0)", "ForLeft(0)", "ForRight(0)", "Forward(0)", "ForRight(0)", "Stop(0)", "Stop(0)"},
                     Calls.Select(Function(c) c.Substring(6)))
        Drop(f.PictureBox4, f.Box18)
        Assert.Equal("上から4 左に4の所が、間違ってます", Message(AddressOf f.Button1.PerformClick))
        LayCrossings()
        ' Only the calls made by this run are compared, so the count taken before it lets Skip
        ' drop the earlier lines.
        Dim before As Integer = Calls.Length
        Assert.Equal("走り終わりました", Message(AddressOf f.Button1.PerformClick))
        ' Each crossing logs Forward, and so does the first straight.
        Assert.Equal({"Forward(0)", "ForLeft(0)", "Forward(0)", "Forward(0)", "Stop(0)"}, Calls.Skip(before).Select(Function(c) c.Substring(6)))
        f.Button1.PerformClick()
        Assert.Equal("ストップ", f.Button1.Text)
        f.Button1.PerformClick()
        ' Stopping mid-run sends Stop to the board.
        Assert.Equal("USBit.Stop(0)", Calls.Last)
        Assert.False(f.Timer1.Enabled)
        Assert.Equal("スタート", f.Button1.Text)
    End Sub

    <Fact>
    Public Sub StepTimeKeptWithOkIsShownAgainAndUsedByTheNextRunAndCancelKeepsIt()
        Dim shown As New List(Of Decimal)
        ' Builds a handler that records the value shown, enters a new value, and then presses OK
        ' (Button1) or Cancel (Button2).
        Dim reply = Function(value As Integer, ok As Boolean) _
            Sub(w As Form)
                Dim d As Form2 = DirectCast(w, Form2)
                shown.Add(d.NumericUpDown1.Value)
                d.NumericUpDown1.Value = value
                If ok Then d.Button1.PerformClick() Else d.Button2.PerformClick()
            End Sub
        Answer(AddressOf f.MenuItem2.PerformClick, reply(8, True))
        Answer(AddressOf f.MenuItem2.PerformClick, reply(3, False))
        Answer(AddressOf f.MenuItem2.PerformClick, reply(3, False))
        ' The default is 5. OK with 8 keeps 8, and each Cancel with 3 leaves 8 in place.
        Assert.Equal({5D, 8D, 8D}, shown)
        f.Button1.PerformClick()
        ' The step time is 8 tenths of a second, which gives 800 milliseconds.
        Assert.Equal(800, f.Timer1.Interval)
        ' Stops the run that was started just above.
        f.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub HelpHandsHelpHtmFromTheProgramFolderToTheBrowser()
        Dim folder As String = Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath)
        ' The help path is expected to be built from the current folder, so that folder is set to
        ' the program's own.
        Directory.SetCurrentDirectory(folder)
        ' A browser that notes the page it was given. Mono looks for "C:\Program" on PATH and runs it
        ' as "C:/Program".
        Dim browser As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(browser & "/C:")
        ' After the empty loop, $a holds the last argument, which is the page, and it is written
        ' to the file named asked.
        File.WriteAllText(browser & "/C:/Program", "#!/bin/sh" & vbLf & "for a; do :; done; printf %s ""$a"" > """ & browser & "/asked""" & vbLf)
        Process.Start("chmod", "+x '" & browser & "/C:/Program'").WaitForExit()
        Process.Start("ln", "-s '" & browser & "/C:/Program' '" & browser & "/C:\Program'").WaitForExit()
        ' The fake browser's folder goes first on PATH, so it is found before any real program.
        Environment.SetEnvironmentVariable("PATH", browser & ":" & Environment.GetEnvironmentVariable("PATH"))
        f.MenuItem3.PerformClick()
        Dim limit As Date = Now.AddSeconds(10)
        ' Polls for up to 10 seconds, because the browser starts as a separate process and may
        ' write the file later.
        Do Until (File.Exists(browser & "/asked") AndAlso New FileInfo(browser & "/asked").Length > 0) OrElse Now > limit
            Threading.Thread.Sleep(50)
        Loop
        ' The expected path joins the folder and the file name with a backslash.
        Assert.Equal(folder & "\help.htm", File.ReadAllText(browser & "/asked"))
        Assert.Contains("<title>実験装置 ヘルプ</title>", File.ReadAllText(Path.Combine(folder, "help.htm")))
    End Sub
End Class

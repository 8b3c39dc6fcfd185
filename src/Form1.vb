''' <summary>
''' Lets the user lay out a 5 by 5 track by dragging picture pieces from a palette onto a grid of 25
''' boxes, then walks that track one cell per timer tick. A drag runs through three handlers:
''' MouseDown makes a floating copy of the palette piece, MouseMove moves it, and MouseUp drops it
''' on the grid box under it and stores its Tag in two parallel arrays. Button1 with Timer1 walks
''' hairetu and calls the USBit control at each cell. Button3 with Timer2 walks test without calling
''' USBit and reports where the path stops or breaks. Both walks start at row STI, column STJ, with
''' piece "s1" and heading 1. The USBit control is set up on Load and destroyed on Disposed.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加してください。

    End Sub

#End Region

    ''' <summary>
    ''' The floating copy being dragged. Each palette MouseDown replaces it, and PB_MouseUp disposes
    ''' it.
    ''' </summary>
    Private pb1 As PictureBox
    ''' <summary>
    ''' Grid boxes in index order, so index = row * 5 + column. It is filled on Load, so drops and
    ''' Button2 need Load to have run first.
    ''' </summary>
    Private PictureBoxes() As PictureBox
    ''' <summary>
    ''' Piece code for each [row, column] on the grid, read by Timer1. An empty string means an
    ''' empty cell. The bounds allow index 5, but the walks and Button2 use only 0 to MAX - 1.
    ''' </summary>
    Private hairetu(5, 5) As String

    ''' <summary>
    ''' Holds the same codes as hairetu and is read by Timer2. Every drop and every clear writes
    ''' both arrays. The start cell is the exception: each button writes "s1" only into its own
    ''' array.
    ''' </summary>
    Private test(5, 5) As String

    Const MAX As Integer = 5
    Const PMAX As Integer = 24
    ''' <summary>
    ''' STI and STJ give the start cell, row 4 and column 2. STP is that cell's box index, 4 * 5 + 2
    ''' = 22. A drop never replaces box 22's image, and Button2 never clears it.
    ''' </summary>
    Const STI As Integer = 4
    Const STJ As Integer = 2
    Const STP As Integer = 22

    'マウスのオフセット(たす値)を保持
    Private Offset As Point

    'マウス移動可能にする範囲
    Private OriginalClip As Rectangle

    Private img As Image

    Public USBit As New USBITLib.USBitCtrlClass

    ''' <summary>
    ''' Initialize must run before any timer calls Forward or Stop. Setting ms1 = 5 makes Timer1
    ''' tick every 500 ms until the user changes it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'USB関係の処理
        USBit.Initialize(0, 0)
        ' The order must match the number after "Box" in each name, because Box_MouseDown turns
        ' the name back into an index.
        PictureBoxes = New PictureBox() {Box0, Box1, Box2, Box3, Box4, Box5, Box6, Box7, Box8, Box9, _
                                         Box10, Box11, Box12, Box13, Box14, Box15, Box16, Box17, Box18, Box19, _
                                         Box20, Box21, Box22, Box23, Box24}

        '増えるスピード
        ms1 = 5

    End Sub

    ''' <summary>
    ''' Pairs with the Initialize call in Form1_Load.
    ''' </summary>
    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        'USB関係の処理
        USBit.Destroy(0)
    End Sub

    ''' <summary>
    ''' Timer1's step time in tenths of a second (Interval = ms1 * 100). It must stay at 1 or more,
    ''' because a WinForms Timer rejects an Interval below 1.
    ''' </summary>
    Dim ms1 As Integer
    ''' <summary>
    ''' Form2 edits a copy of ms1 in a modal dialog. The value comes back only on OK, and the dialog
    ''' is disposed by hand because ShowDialog does not dispose it on close.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim f2 As New Form2(Me)
        f2.ms2 = ms1
        f2.ShowDialog()
        If f2.DialogResult = DialogResult.OK Then
            ms1 = f2.ms2
        End If
        f2.Dispose()

    End Sub

    ''' <summary>
    ''' Clones the pressed palette piece into a new PictureBox on the form at the same size and
    ''' position, and copies its Tag, which holds the piece code the drop will store. The clone is
    ''' added for any button, but only the left button captures the mouse and so starts a drag.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown, PictureBox8.MouseDown, PictureBox7.MouseDown, PictureBox6.MouseDown, PictureBox5.MouseDown, PictureBox4.MouseDown, PictureBox3.MouseDown, PictureBox2.MouseDown, PictureBox13.MouseDown, PictureBox12.MouseDown, PictureBox11.MouseDown, PictureBox10.MouseDown, PictureBox1.MouseDown
        pb1 = New PictureBox
        Me.Controls.Add(pb1)
        With CType(sender, PictureBox)
            pb1.Height = .Height
            pb1.Width = .Width
            pb1.Top = .Top
            pb1.Left = .Left
            pb1.BorderStyle = .BorderStyle
            pb1.Image = .Image
            pb1.SizeMode = PictureBoxSizeMode.StretchImage
            pb1.Tag = .Tag
        End With

        ' The clone, not the palette box, gets the move and release handlers, so the palette piece
        ' stays put and can be dragged again.
        AddHandler pb1.MouseUp, AddressOf PB_MouseUp
        AddHandler pb1.MouseMove, AddressOf PB_MouseMove

        ' e.X and e.Y are relative to the pressed box. The clone has the same size, so the same
        ' offset keeps the grab point under the cursor. Capture is moved to the clone so its
        ' MouseMove and MouseUp fire while the button is held.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            'マウスのクリップ範囲を保存
            OriginalClip = Cursor.Clip

            'マウスの移動可能領域をプログラムの領域にする
            Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)


            'キャプチャーをする必要がある
            pb1.Capture = True

            'オフセットを計算する
            '  ボタンの左上からクリックした座標の位置オフセット(引く値)
            Me.Offset = New Point(e.X, e.Y)
        End If
    End Sub

    '離した時(捨てる)
    Private Sub PB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


        ' Drops the dragged clone on the grid box it covers and records the piece. The clone is
        ' then disposed whether or not it landed on a box.
        Dim f As Integer
        Dim pb2 As PictureBox = CType(sender, PictureBox)
        Dim zahyou As Integer
        Dim i As Integer

        ' Capture is checked first so the clip is restored only for a real left-button drag.
        If sender.Capture Then
            'クリップ領域を戻す
            Cursor.Clip = OriginalClip

            sender.Capture = False
            sender.Visible = False

        End If


        ' Finds the first box whose 60-pixel square contains the point (Left + 30, Top + 30) of
        ' the clone. Example: a clone at Left 95, Top 130 gives the point (125, 160). A box at
        ' Left 100, Top 140 matches, because 140 < 160 < 200 and 100 < 125 < 160.
        For f = 0 To PictureBoxes.Length - 1


            If PictureBoxes(f).Top < pb2.Top + 30 And PictureBoxes(f).Left < pb2.Left + 30 And PictureBoxes(f).Top + 60 > pb2.Top + 30 And PictureBoxes(f).Left + 60 > pb2.Left + 30 Then


                ' The start box keeps its picture. zahyou is a local that starts at 0, so on that
                ' branch it points at box 0.
                If f <> STP Then
                    PictureBoxes(f).Image = pb2.Image
                    zahyou = f
                End If

                ' Turns the box index into row and column. For example, f = 17 gives i = 2 and f =
                ' 3. Overwriting the loop variable does no harm because Exit For follows.
                i = f Mod 5
                f = Fix(f / 5)

                hairetu(f, i) = pb2.Tag.ToString
                test(f, i) = pb2.Tag.ToString

                ' Cell (3,2) is just above the start piece, which leaves heading up. So a piece
                ' there that accepts only a downward, rightward or leftward entry can never
                ' connect. The check runs on every drop, and it clears that piece's image and both
                ' array entries.
                If hairetu(3, 2) = "s2" Or hairetu(3, 2) = "s3" Or hairetu(3, 2) = "s4" Or _
                    hairetu(3, 2) = "l2" Or hairetu(3, 2) = "l3" Or hairetu(3, 2) = "l4" Or _
                    hairetu(3, 2) = "r2" Or hairetu(3, 2) = "r3" Or hairetu(3, 2) = "r4" Then
                    MessageBox.Show("パネルがつながるように、配置してください")
                    PictureBoxes(zahyou).Image = Nothing
                    hairetu(3, 2) = ""
                    test(3, 2) = ""
                End If
                Exit For
            End If

        Next
        ' A drop that matched no box still disposes the clone, so the piece is simply discarded.
        pb2.Dispose()
    End Sub

    '動く時
    Private Sub PB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' e is relative to the clone. Subtracting the grab offset gives the clone's new top-left
        ' in its own coordinates, which is then converted through screen coordinates into form
        ' coordinates. Example: offset (10,10) and mouse at (25,40) move the clone by (15,30).
        If sender.Capture Then
            '移動後のボタンの位置を計算する
            Dim pt As New Point(e.X - Offset.X, e.Y - Offset.Y)
            sender.Location = Me.PointToClient(sender.PointToScreen(pt))
            img = sender.Image
            sender.bringToFront()
        End If
    End Sub

    ''' <summary>
    ''' A right-click empties a grid box. Box22, the start cell, is not in this list, so it cannot
    ''' be cleared this way.
    ''' </summary>
    Private Sub Box_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Box9.MouseDown, Box8.MouseDown, Box7.MouseDown, Box6.MouseDown, Box5.MouseDown, Box4.MouseDown, Box3.MouseDown, Box2.MouseDown, Box23.MouseDown, Box21.MouseDown, Box20.MouseDown, Box19.MouseDown, Box18.MouseDown, Box17.MouseDown, Box16.MouseDown, Box15.MouseDown, Box14.MouseDown, Box13.MouseDown, Box12.MouseDown, Box11.MouseDown, Box10.MouseDown, Box1.MouseDown, Box0.MouseDown, Box24.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pb2 As PictureBox = CType(sender, PictureBox)
            pb2.Image = Nothing

            ' Takes the digits after "Box" as the index. For example, "Box17" gives row 3, column
            ' 2.
            Dim i As Integer = CInt(pb2.Name.Substring(3))
            Dim j As Integer = i Mod 5
            i = Fix(i / 5)

            hairetu(i, j) = ""
            test(i, j) = ""

        End If

    End Sub

    ''' <summary>
    ''' Both timers share these fields, so neither button starts its run while the other timer
    ''' is running.
    ''' </summary>
    Dim fwrdOrback, i, j As Integer
    ''' <summary>
    ''' Toggles a real run. Starting resets the shared position and heading, and stopping calls Stop
    ''' on the control before it disables Timer1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Timer2.Enabled Then Exit Sub
        If Button1.Text = "スタート" Then
            Button1.Text = "ストップ"


            '現在地配列に値を入れ、初期化
            hairetu(STI, STJ) = "s1"
            fwrdOrback = 1
            i = STI
            j = STJ

            Timer1.Interval = ms1 * 100
            Timer1.Enabled = True
        Else
            USBit.Stop(0)
            Timer1.Enabled = False
            Button1.Text = "スタート"

        End If

    End Sub

    ''' <summary>
    ''' Each tick reads the piece at (i, j), checks that the current heading is one it accepts,
    ''' calls the matching USBit method, and moves i or j one cell. Example: at (4,2) "s1" with
    ''' heading 1 gives Forward and i = 3. If (3,2) holds "r1", that gives ForRight, heading 21 and
    ''' j = 3, so the piece at (3,3) must accept 21.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        '範囲内なら、実行
        If i >= 0 And i < MAX And j >= 0 And j < MAX Then

            ' fwrdOrback holds the current heading. 1, 24 and 33 move up (i - 1); 2, 23 and 34
            ' move down (i + 1); 3, 21 and 32 move right (j + 1); 4, 22 and 31 move left (j - 1).
            ' A piece runs only if the incoming code is in the group it accepts. A "c" piece keeps
            ' the heading it was entered with. 5 and 6 end the run.
            Select Case hairetu(i, j)

                Case "s1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        USBit.Forward(0)
                        fwrdOrback = 1
                        i = i - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "s2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        USBit.Forward(0)
                        fwrdOrback = 2
                        i = i + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "s3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        USBit.Forward(0)
                        fwrdOrback = 3
                        j = j + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "s4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        USBit.Forward(0)
                        fwrdOrback = 4
                        j = j - 1
                    Else
                        USBit.Stop(0)

                        fwrdOrback = 6
                    End If

                ' A "c" piece goes straight on, so the next piece is entered with the same heading.
                Case "c"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        USBit.Forward(0)
                        fwrdOrback = 1
                        i = i - 1
                    ElseIf fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        USBit.Forward(0)
                        fwrdOrback = 2
                        i = i + 1
                    ElseIf fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        USBit.Forward(0)
                        fwrdOrback = 3
                        j = j + 1
                    ElseIf fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        USBit.Forward(0)
                        fwrdOrback = 4
                        j = j - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "r1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        USBit.ForRight(0)
                        fwrdOrback = 21
                        j = j + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "r2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        USBit.ForRight(0)
                        fwrdOrback = 22
                        j = j - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "r3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        USBit.ForRight(0)
                        fwrdOrback = 23
                        i = i + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "r4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        USBit.ForRight(0)
                        fwrdOrback = 24
                        i = i - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "l1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        USBit.ForLeft(0)
                        fwrdOrback = 31
                        j = j - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "l2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        USBit.ForLeft(0)
                        fwrdOrback = 32
                        j = j + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "l3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        USBit.ForLeft(0)
                        fwrdOrback = 33
                        i = i - 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                Case "l4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        USBit.ForLeft(0)
                        fwrdOrback = 34
                        i = i + 1
                    Else
                        USBit.Stop(0)
                        fwrdOrback = 6
                    End If

                ' An empty or unknown cell ends the run as finished, not as an error.
                Case Else
                    USBit.Stop(0)
                    fwrdOrback = 5
            End Select
        Else
            ' Moving off the grid also counts as finished.
            fwrdOrback = 5
        End If

        ' On a mismatch i and j were not moved, so i + 1 and j + 1 give the 1-based row and column
        ' of the piece that rejected the heading.
        If fwrdOrback = 5 Then
            USBit.Stop(0)
            Timer1.Enabled = False
            MessageBox.Show("走り終わりました")
            Button1.Text = "スタート"
        ElseIf fwrdOrback = 6 Then
            USBit.Stop(0)
            Timer1.Enabled = False
            MessageBox.Show("上から" & i + 1 & " 左に" & j + 1 & "の所が、間違ってます")
            Button1.Text = "スタート"
        End If

    End Sub


    ''' <summary>
    ''' Clears rows and columns 0 to MAX - 1 in both arrays and every grid picture except the start
    ''' box. The start entries come back when a run begins.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i, j As Integer
        For i = 0 To MAX - 1
            For j = 0 To MAX - 1
                hairetu(i, j) = ""
                test(i, j) = ""

            Next
        Next

        For i = 0 To PMAX
            If i <> STP Then
                PictureBoxes(i).Image = Nothing
            End If
        Next

    End Sub

    ''' <summary>
    ''' The test walk is the mirror of Button1, but it uses test, Timer2 and a fixed step of 100 ms.
    ''' Its stop branch still calls USBit.Stop.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Timer1.Enabled Then Exit Sub
        If Button3.Text = "テスト" Then
            Button3.Text = "ストップ"


            '現在地配列に値を入れ、初期化
            test(STI, STJ) = "s1"
            fwrdOrback = 1
            i = STI
            j = STJ

            Timer2.Interval = 100
            Timer2.Enabled = True
        Else

            USBit.Stop(0)
            Timer2.Enabled = False
            Button3.Text = "テスト"

        End If

    End Sub

    ''' <summary>
    ''' Uses the same transition table as Timer1_Tick without any USBit calls, and marks a heading
    ''' mismatch as 12. When the walk reaches an empty cell, it keeps its last heading as one of the
    ''' codes 6 to 9 so the message can point back at the last filled cell.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If i >= 0 And i < MAX And j >= 0 And j < MAX Then


            Select Case test(i, j)

                Case "s1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        fwrdOrback = 1
                        i = i - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "s2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        fwrdOrback = 2
                        i = i + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "s3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        fwrdOrback = 3
                        j = j + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "s4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        fwrdOrback = 4
                        j = j - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "c"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        fwrdOrback = 1
                        i = i - 1
                    ElseIf fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        fwrdOrback = 2
                        i = i + 1

                    ElseIf fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        fwrdOrback = 3
                        j = j + 1
                    ElseIf fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        fwrdOrback = 4
                        j = j - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "r1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        fwrdOrback = 21
                        j = j + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "r2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        fwrdOrback = 22
                        j = j - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "r3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        fwrdOrback = 23
                        i = i + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "r4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        fwrdOrback = 24
                        i = i - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "l1"
                    If fwrdOrback = 1 Or fwrdOrback = 11 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        fwrdOrback = 31
                        j = j - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "l2"
                    If fwrdOrback = 2 Or fwrdOrback = 11 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        fwrdOrback = 32
                        j = j + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "l3"
                    If fwrdOrback = 3 Or fwrdOrback = 11 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        fwrdOrback = 33
                        i = i - 1
                    Else
                        fwrdOrback = 12
                    End If

                Case "l4"
                    If fwrdOrback = 4 Or fwrdOrback = 11 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        fwrdOrback = 34
                        i = i + 1
                    Else
                        fwrdOrback = 12
                    End If

                Case Else
                    ' By now i and j have already stepped into the empty cell, so each code
                    ' records the direction to step back from it.
                    If fwrdOrback = 1 Or fwrdOrback = 24 Or fwrdOrback = 33 Then
                        fwrdOrback = 6
                    ElseIf fwrdOrback = 2 Or fwrdOrback = 23 Or fwrdOrback = 34 Then
                        fwrdOrback = 7
                    ElseIf fwrdOrback = 3 Or fwrdOrback = 21 Or fwrdOrback = 32 Then
                        fwrdOrback = 8
                    ElseIf fwrdOrback = 4 Or fwrdOrback = 22 Or fwrdOrback = 31 Then
                        fwrdOrback = 9
                    Else
                        fwrdOrback = 5
                    End If
            End Select

        Else
            ' Leaving the grid means the track ran off an edge, which is reported as fully run.
            fwrdOrback = 5
        End If

        If fwrdOrback = 5 Then
            Timer2.Enabled = False
            MessageBox.Show("走りきってます")
            Button3.Text = "テスト"
        ElseIf fwrdOrback = 6 Then
            Timer2.Enabled = False
            MessageBox.Show("上から" & i + 2 & " 左に" & j + 1 & " 番目で止まりました", "座標")
            Button3.Text = "テスト"
        ElseIf fwrdOrback = 7 Then
            Timer2.Enabled = False
            MessageBox.Show("上から" & i & " 左に" & j + 1 & " 番目で止まりました", "座標")
            Button3.Text = "テスト"
        ElseIf fwrdOrback = 8 Then
            Timer2.Enabled = False
            MessageBox.Show("上から" & i + 1 & " 左に" & j & " 番目で止まりました", "座標")
            Button3.Text = "テスト"
        ElseIf fwrdOrback = 9 Then
            Timer2.Enabled = False
            MessageBox.Show("上から" & i + 1 & " 左に" & j + 2 & "番目で止まりました", "座標")
            Button3.Text = "テスト"
        ElseIf fwrdOrback = 12 Then
            Timer2.Enabled = False
            ' As in Timer1, i and j still point at the piece that rejected the heading.
            MessageBox.Show("上から" & i + 1 & " 左に" & j + 1 & "の所が、間違ってます", "エラー")
            Button3.Text = "テスト"
        End If

    End Sub

    ''' <summary>
    ''' Starts a browser executable at a fixed path on help.htm in the current working directory.
    ''' The path is quoted because it may contain spaces. Shell returns without waiting for the
    ''' browser.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE """ & System.IO.Directory.GetCurrentDirectory & "\help.htm""", AppWinStyle.NormalFocus)
    End Sub
End Class

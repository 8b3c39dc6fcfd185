' Stand-in for the COM control of the USB board (USBITLib) that drives the vehicle: there is no
' board here, so each call the program makes writes one line naming it and its argument to
' standard output, and a run's commands can be read there.
Public Class USBitCtrlClass

    Public Sub Initialize(ByVal board As Integer, ByVal mode As Integer)
        Console.WriteLine("USBit.Initialize(" & board & ", " & mode & ")")
    End Sub

    Public Sub Destroy(ByVal board As Integer)
        Console.WriteLine("USBit.Destroy(" & board & ")")
    End Sub

    Public Sub Forward(ByVal board As Integer)
        Console.WriteLine("USBit.Forward(" & board & ")")
    End Sub

    Public Sub [Stop](ByVal board As Integer)
        Console.WriteLine("USBit.Stop(" & board & ")")
    End Sub

    Public Sub ForRight(ByVal board As Integer)
        Console.WriteLine("USBit.ForRight(" & board & ")")
    End Sub

    Public Sub ForLeft(ByVal board As Integer)
        Console.WriteLine("USBit.ForLeft(" & board & ")")
    End Sub

End Class

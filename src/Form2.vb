''' <summary>
''' A modal dialog for editing ms2, a time in 0.1-second units. The caller sets ms2 before showing
''' it, and Load copies ms2 into NumericUpDown1. OK copies the value back, and setting DialogResult
''' closes the dialog.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal f1 As Form1)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.Owner = f1
    End Sub

    '移動にかかる時間(0.1秒単位)
    Public ms2 As Integer

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDown1.Value = ms2
    End Sub

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ms2 = NumericUpDown1.Value
        Me.DialogResult = DialogResult.OK
    End Sub
End Class

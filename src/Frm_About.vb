''' <summary>
''' Shows the program's name and version. FrmMain disables itself before showing this form, so
''' closing it enables FrmMain again.
''' </summary>
Public Class Frm_About
    Inherits System.Windows.Forms.Form

    Friend Label1 As New Label
    Friend WithEvents ButtonOK As New Button

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(300, 110)
        ' Title and button texts are picked from InitValue(1) once, when the form is built, while
        ' InPW and OperateSet pick theirs each time they become visible.
        Text = IIf(InitValue(1) = Language.简体中文, "关于", "About")
        Label1.SetBounds(12, 12, 276, 50)
        ' The second line lists the four module models; product name and version come from the
        ' application's assembly.
        Label1.Text = Application.ProductName & "  V" & Application.ProductVersion & vbCrLf & "HPD300 / HVD300 / HFT300 / HOC300"
        ButtonOK.SetBounds(213, 75, 75, 25)
        ButtonOK.Text = IIf(InitValue(1) = Language.简体中文, "确定", "OK")
        Controls.Add(Label1)
        Controls.Add(ButtonOK)
        ' Enter clicks ButtonOK, which closes the form.
        AcceptButton = ButtonOK
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Close()
    End Sub

    Private Sub Frm_About_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed fires on every kind of close (OK, Enter or the title bar's close box), so
        ' each of them re-enables FrmMain.
        FrmMain.Enabled = True
    End Sub
End Class

''' <summary>
''' Asks for the operating password. OK sets OperatePower from OperatePW: 工程师 (OperatePW(1,0))
''' gives 1, 技术员1 (OperatePW(0,0)) 2, 技术员2 (OperatePW(0,1)) 3 and any other text 0; where two
''' passwords are equal the first of that order wins. Cancel leaves OperatePower as it is.
''' </summary>
Public Class InPW
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents ButtonOK As New Button
    Friend WithEvents ButtonCancel As New Button
    Friend Label1 As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(260, 100)
        Label1.SetBounds(12, 15, 80, 20)
        TextBox1.SetBounds(95, 12, 150, 20)
        TextBox1.PasswordChar = "*"c
        ButtonOK.SetBounds(89, 60, 75, 25)
        ButtonOK.DialogResult = DialogResult.OK
        ButtonCancel.SetBounds(170, 60, 75, 25)
        ButtonCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {Label1, TextBox1, ButtonOK, ButtonCancel})
        AcceptButton = ButtonOK
        CancelButton = ButtonCancel
    End Sub

    Private Sub InPW_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Text = IIf(InitValue(1) = Language.简体中文, "操作权限", "Permission")
        Label1.Text = IIf(InitValue(1) = Language.简体中文, "密码", "Password")
        ButtonOK.Text = IIf(InitValue(1) = Language.简体中文, "确定", "OK")
        ButtonCancel.Text = IIf(InitValue(1) = Language.简体中文, "取消", "Cancel")
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If TextBox1.Text = OperatePW(1, 0) Then
            OperatePower = 1
        ElseIf TextBox1.Text = OperatePW(0, 0) Then
            OperatePower = 2
        ElseIf TextBox1.Text = OperatePW(0, 1) Then
            OperatePower = 3
        Else
            OperatePower = 0
        End If
    End Sub
End Class

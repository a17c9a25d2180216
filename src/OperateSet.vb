''' <summary>
''' Sets the three operating passwords into OperatePW; SaveConfig writes them to Init.ini on exit.
''' </summary>
Public Class OperateSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One box each for 工程师, 技术员1 and 技术员2, in that order.
    ''' </summary>
    Friend PWBox() As TextBox = {New TextBox, New TextBox, New TextBox}
    ''' <summary>
    ''' PWLabel(i) names PWBox(i), so both arrays keep the same index order.
    ''' </summary>
    Friend PWLabel() As Label = {New Label, New Label, New Label}
    Friend WithEvents ButtonOK As New Button
    Friend WithEvents ButtonCancel As New Button

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(280, 150)
        ' Rows are 30 pixels apart, with boxes at y = 12, 42 and 72, which leaves the buttons at y
        ' = 112 below the last row.
        For i As Integer = 0 To 2
            PWLabel(i).SetBounds(12, 15 + i * 30, 100, 20)
            PWBox(i).SetBounds(115, 12 + i * 30, 150, 20)
            PWBox(i).PasswordChar = "*"c
            Controls.Add(PWLabel(i))
            Controls.Add(PWBox(i))
        Next
        ButtonOK.SetBounds(109, 112, 75, 25)
        ' With DialogResult set, either button closes a modal showing; only ButtonOK_Click copies
        ' the boxes back.
        ButtonOK.DialogResult = DialogResult.OK
        ButtonCancel.SetBounds(190, 112, 75, 25)
        ButtonCancel.DialogResult = DialogResult.Cancel
        Controls.Add(ButtonOK)
        Controls.Add(ButtonCancel)
        AcceptButton = ButtonOK
        CancelButton = ButtonCancel
    End Sub

    ''' <summary>
    ''' Labels and boxes are refreshed on every showing, so edits left from a cancelled showing are
    ''' discarded.
    ''' </summary>
    Private Sub OperateSet_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Text = IIf(InitValue(1) = Language.简体中文, "密码设置", "Passwords")
        PWLabel(0).Text = IIf(InitValue(1) = Language.简体中文, "工程师", "Engineer")
        PWLabel(1).Text = IIf(InitValue(1) = Language.简体中文, "技术员1", "Technician1")
        PWLabel(2).Text = IIf(InitValue(1) = Language.简体中文, "技术员2", "Technician2")
        ButtonOK.Text = IIf(InitValue(1) = Language.简体中文, "确定", "OK")
        ButtonCancel.Text = IIf(InitValue(1) = Language.简体中文, "取消", "Cancel")
        ' Box order differs from OperatePW order: box 0 is (1,0), box 1 is (0,0), box 2 is (0,1);
        ' ButtonOK_Click uses the same mapping.
        PWBox(0).Text = OperatePW(1, 0)
        PWBox(1).Text = OperatePW(0, 0)
        PWBox(2).Text = OperatePW(0, 1)
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Boxes are stored as typed, empty or duplicate included; with equal passwords InPW grants
        ' the first match in its order.
        OperatePW(1, 0) = PWBox(0).Text
        OperatePW(0, 0) = PWBox(1).Text
        OperatePW(0, 1) = PWBox(2).Text
    End Sub
End Class

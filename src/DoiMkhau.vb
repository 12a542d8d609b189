Option Strict Off
Option Explicit On
Friend Class DoiMkhau
	Inherits System.Windows.Forms.Form
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' The new password is typed twice and must match, as when it was first set in DatPwd.
		If Text2.Text <> Text3.Text Then
			MsgBox("Hãy nhập vào cùng một password", MsgBoxStyle.Exclamation, "Input Error")
			Text2.Text = ""
			Text3.Text = ""
			Text2.Focus()
			Exit Sub
		End If
		' changePassword returns 0 when done, -1 for a wrong old password and -2 after it has
		' shown its own message.
		Select Case changePassword(Text1.Text, Text2.Text, tenfileSys)
			Case 0
				MsgBox("Đã đổi mật khẩu", MsgBoxStyle.Information, "Info")
				Me.Close()
			Case -1
				MsgBox("Mật khẩu cũ không đúng", MsgBoxStyle.Exclamation, "Input Error")
				Text1.Text = ""
				Text1.Focus()
		End Select
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

' A form that empties stored result tables through the connection cn after the user confirms.
' Command1 handles each ticked check box separately, so either table pair, both, or neither may be
' cleared, and then closes the form. Load unticks both boxes so nothing is preselected.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class Xoaketquacu
	Inherits System.Windows.Forms.Form
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If xoada.CheckState = System.Windows.Forms.CheckState.Checked Then
            Dim traloi As MsgBoxResult = MsgBox("Xóa các đáp án đang có?", MsgBoxStyle.YesNo, "Confirm")
            If traloi = MsgBoxResult.Yes Then
                ' Answering No skips only this pair. Detail rows are deleted before their header
                ' table.
                cn.Execute("delete from chitietdapan")
                cn.Execute("delete from thongtindapan")
            End If
        End If
        If xoabl.CheckState = System.Windows.Forms.CheckState.Checked Then
            Dim traloi As MsgBoxResult = MsgBox("Xoá các bài làm đang có?", MsgBoxStyle.YesNo, "Confirm")
            If traloi = MsgBoxResult.Yes Then
                cn.Execute("delete from chitietbailam")
                cn.Execute("delete from bailam")
            End If
        End If
        ' The form closes whatever the answers were.
        Me.Close()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
	End Sub
	
	Private Sub List1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier bits sit above bit 16, so Shift+A (&H10041) gives 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Return Then
			' Enter moves focus to the delete button rather than running it.
			Command1.Focus()
		End If
    End Sub
	
	Private Sub Xoaketquacu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        xoada.CheckState = System.Windows.Forms.CheckState.Unchecked
        xoabl.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub
End Class

Option Strict Off
Option Explicit On
''' <summary>
''' Captions of the absentee list. xemdanhsachvang fills List1 (unit), Text4 (subject) and
''' noidung_qs; the user adds the exam (Text2) and year (Text3), and RptIndsvang reads them all.
''' </summary>
Friend Class indsvang
	Inherits System.Windows.Forms.Form
	Public noidung_qs As String

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		RptIndsvang.Show()
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

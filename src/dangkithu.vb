Option Strict Off
Option Explicit On
Friend Class dangkithu
	Inherits System.Windows.Forms.Form
	Private Sub dangkithu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The two codes a licence request needs come from the disk and the mainboard (kernel32
		' and WMI); where they cannot be read the form says why and stays open.
		Try
			Text1.Text = getRegisterCode()
			Text2.Text = getMainCode()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
		End Try
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
Friend Class AboutAutoMark
	Inherits System.Windows.Forms.Form
	Private Sub AboutAutoMark_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The labels are filled on every load, so they always match the build that is running.
		Label1.Text = My.Application.Info.ProductName
		Label2.Text = "Phiên bản " & My.Application.Info.Version.ToString
		Label3.Text = My.Application.Info.Copyright
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
''' <summary>
''' Its only code closes the form when Command1 is clicked.
''' </summary>
Friend Class ThongtinCanbiet
	Inherits System.Windows.Forms.Form
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
Friend Class waitting
    Inherits System.Windows.Forms.Form

    Private Sub waitting_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        ' The callers work on without returning to the message loop, so the label is painted now.
        If Me.Visible Then Me.Refresh()
    End Sub
End Class

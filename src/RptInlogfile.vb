' Shows the inlogfile.rpt Crystal report over whatever query text xemLogfile.noidung_qs holds, run
' on the shared cn connection. The form's load handler sizes it to half the primary screen, and
' its resize handler keeps CrystalReportViewer1 filling the client area. The query runs when the
' viewer loads, and an empty result closes the form and shows a message instead.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Friend Class RptInlogfile
    Inherits System.Windows.Forms.Form
    Private Sub RptInlogfile_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2) 'Half the screen's width
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2) 'Half the screen's height

        CrystalReportViewer1.Top = 0
        CrystalReportViewer1.Left = 0
        ' Sizing to ClientSize rather than Width keeps the viewer inside the borders and title
        ' bar.
        CrystalReportViewer1.Width = Me.ClientSize.Width
        CrystalReportViewer1.Height = Me.ClientSize.Height
    End Sub

    Private Sub RptInlogfile_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
        CrystalReportViewer1.Top = 0
        CrystalReportViewer1.Left = 0
        CrystalReportViewer1.Width = Me.ClientSize.Width
        CrystalReportViewer1.Height = Me.ClientSize.Height
    End Sub
    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim myRS As New ADODB.Recordset
        Dim rptDoc As ReportDocument
        rptDoc = New ReportDocument

        rptDoc.Load(My.Application.Info.DirectoryPath & "\reports\inlogfile.rpt")
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The SQL is used exactly as stored, so its own filters and sort decide the report's rows.
        ' The report gets no parameters here.
        Dim strSQL As String = xemLogfile.noidung_qs

        myRS.Open(strSQL, cn)
        If myRS.EOF And myRS.BOF Then
            myRS.Close()
            rptDoc.Close()
            Me.Close()
            MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
        Else
            rptDoc.SetDataSource(myRS)
            CrystalReportViewer1.ReportSource = rptDoc
        End If

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

End Class

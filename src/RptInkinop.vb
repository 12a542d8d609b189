' Shows a Crystal Reports document filled by a query whose SQL text is read from
' para_inDsKinop.noidung_qs, with four report parameters taken from that form's controls. The form
' opens at the top-left corner at half the primary screen's size, and the viewer is stretched to
' the client area on load and on every resize. If the query returns no rows, the report is
' released, the form closes and a message appears instead of an empty report.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine

Friend Class RptInkinop
	Inherits System.Windows.Forms.Form
	
	
    Private Sub RptInkinop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Converting to twips, halving and converting back gives half the screen size in pixels,
        ' e.g. a 1920-pixel-wide screen gives a 960-pixel-wide form.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 2)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 2)
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.ClientSize.Width
        Me.CrystalReportViewer1.Height = Me.ClientSize.Height
    End Sub
    Private Sub RptInkinop_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.ClientSize.Width
        Me.CrystalReportViewer1.Height = Me.ClientSize.Height
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim crystalReportDocument As ReportDocument = New ReportDocument
        Dim rs As ADODB.Recordset
        Dim sql As String
        rs = New ADODB.Recordset
        crystalReportDocument.Load(My.Application.Info.DirectoryPath & "\reports\indstheophongkinop.rpt")
        Cursor.Current = Cursors.WaitCursor
        sql = para_inDsKinop.noidung_qs
        rs.Open(sql, cn)

        ' EOF and BOF are both true only when the recordset holds no rows.
        If rs.EOF And rs.BOF Then
            rs.Close()
            crystalReportDocument.Close()
            Me.Close()
            MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
        Else
            crystalReportDocument.SetDataSource(rs)
            ' Parameters are set by position, so indexes 0 to 3 must follow the parameter order
            ' defined in the loaded .rpt file.
            crystalReportDocument.SetParameterValue(0, para_inDsKinop.List2.Text)
            crystalReportDocument.SetParameterValue(1, para_inDsKinop.Text2.Text)
            crystalReportDocument.SetParameterValue(2, para_inDsKinop.Text3.Text)
            crystalReportDocument.SetParameterValue(3, para_inDsKinop.Text4.Text)
            CrystalReportViewer1.ReportSource = crystalReportDocument
        End If
        Cursor.Current = Cursors.Default
    End Sub

End Class

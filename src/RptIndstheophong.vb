' Shows a Crystal report in a viewer that fills this form. The form opens at the top-left corner
' at half the primary screen's size, and each resize stretches the viewer to match. When the
' viewer loads, it reads inputs from the indstheophong form and runs that form's noidung_qs query
' on cn. It then either binds the rows and four positional parameters, or closes the form with a
' no-data message.
Option Strict Off
Option Explicit On
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class RptIndstheophong
	Inherits System.Windows.Forms.Form
	
	Private Sub RptIndstheophong_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Top = 0
		Me.Left = 0
		' Pixels are converted to twips, halved and converted back to pixels, so a 1920-pixel
		' screen width gives a 960-pixel form.
		Me.Width = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2))
		Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2))
		
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
	
	Private Sub RptIndstheophong_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
	
	Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
		Dim nam As String
		Dim ky As String
		Dim msdv As String
		Dim sql As String
		Dim rpt As ReportDocument
		Dim rs As Recordset
        Dim phong As String
		ky = indstheophong.Text2.Text
		nam = indstheophong.Text3.Text
		msdv = indstheophong.Text4.Text
        phong = indstheophong.List2.Text
		rs = New Recordset
		rpt = New ReportDocument
		rpt.Load(My.Application.Info.DirectoryPath & "\reports\indstheophong.rpt")
        sql = indstheophong.noidung_qs
        rs.Open(sql, cn)
		' EOF and BOF are both true only for an empty recordset, and in that case the report is
		' never given to the viewer.
		If (rs.EOF And rs.BOF) Then
			rs.Close()
			rpt.Close()
			Me.Close()
			MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
		Else
			rpt.SetDataSource(rs)
			rpt.SetParameterValue(0, phong)
			rpt.SetParameterValue(1, ky)
			rpt.SetParameterValue(2, nam)
			rpt.SetParameterValue(3, msdv)
			CrystalReportViewer1.ReportSource = rpt
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
End Class

' Shows the dsvang Crystal report in a viewer that fills this form, which opens at the top-left
' corner at half the primary screen's size. When the viewer loads, it shows a wait cursor and
' reads a list selection and three text boxes from the indsvang form. It runs that form's
' noidung_qs query on cn. It then either binds the rows with four positional parameters, or closes
' the form with a no-data message.
Option Strict Off
Option Explicit On
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class RptIndsvang
	Inherits System.Windows.Forms.Form
		
	Private Sub RptIndsvang_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Top = 0
		Me.Left = 0
		Me.Width = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2))
		Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2))
		
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
	
	Private Sub RptIndsvang_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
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
		Dim rs As New Recordset
		Dim tenmon As String
		rpt = New ReportDocument
		rpt.Load(My.Application.Info.DirectoryPath & "\reports\dsvang.rpt")
		' The wait cursor covers the query, and the last line restores the default cursor on both
		' the data path and the empty path.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		msdv = indsvang.List1.Text
		ky = indsvang.Text2.Text
		nam = indsvang.Text3.Text
		tenmon = indsvang.Text4.Text
		sql = indsvang.noidung_qs
		rs.Open(sql, cn)
		If (rs.EOF And rs.BOF) Then
			rs.Close()
			rpt.Close()
			Me.Close()
			MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
		Else
			rpt.SetDataSource(rs)
			' Parameter indices are positional, so this order (list value, then the three text
			' boxes) must match the parameter order in dsvang.rpt.
			rpt.SetParameterValue(0, msdv)
			rpt.SetParameterValue(1, ky)
			rpt.SetParameterValue(2, nam)
			rpt.SetParameterValue(3, tenmon)
			CrystalReportViewer1.ReportSource = rpt
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
End Class

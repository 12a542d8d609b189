' Shows the ketquatracnghiem.rpt Crystal report over ketquatonghop rows, filtered by the unit and
' subject chosen on inkqtheoSbd and sorted by sbd. The form's load handler sizes the window to
' half the primary screen, and its resize handler keeps CrystalReportViewer1 filling the window.
' When the viewer loads, the query is built and run on the shared cn connection, and the recordset
' and five header values from inkqtheoSbd are handed to the report. An empty result closes the
' form and shows a message instead.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Friend Class RptInKetquatheoSbd
	Inherits System.Windows.Forms.Form
	Private Sub RptInKetquatheoSbd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Top = 0
		Me.Left = 0
		
		' Halves the width in twips and converts back to pixels. At 96 DPI, a 1920-pixel screen
		' gives 28800 twips, then 14400, then a 960-pixel form.
		Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2) 'Half the screen's width
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2) 'Half the screen's height
		
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub

	
	''' <summary>
	''' Runs on every resize, so the viewer is stretched again to the form's new size.
	''' </summary>
	Private Sub RptInKetquatheoSbd_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim strSQL As String = ""
        Dim rptDoc As ReportDocument
        Dim ncthi As String = inkqtheoSbd.Text1.Text 'Lay noi dung cua input nhap ncthi.text 
        Dim diadiem As String = inkqtheoSbd.Text2.Text
        Dim ngaythi As String = inkqtheoSbd.Text3.Text
        Dim nhom As String = inkqtheoSbd.Text4.Text
        Dim madv As String = Trim(inkqtheoSbd.List3.Text)
        Dim mamon As String = inkqtheoSbd.List4.Text
        Dim mon As String = inkqtheoSbd.List1.Text
        Dim myRS As New ADODB.Recordset
        rptDoc = New ReportDocument
        rptDoc.Load(My.Application.Info.DirectoryPath & "\reports\ketquatracnghiem.rpt")
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The subject code, not the name, decides the heading. With no code the report shows the
        ' fixed all-subjects text; otherwise the subject name gets a prefix.
        If mamon = "" Then
            mon = "(Tất cả các môn)"
        Else
            mon = "Môn: " & mon
        End If

        ' madv picks the unit filter. "TC" applies none, an empty value keeps rows whose madv is
        ' null, and anything else is matched exactly with its quotes doubled. A non-empty mamon
        ' adds a numeric subject filter through Val, so "12a" becomes 12.
        If madv = "TC" Then
            If mamon = "" Then
                strSQL = "select * from ketquatonghop  order by sbd"
            Else
                strSQL = "select * from ketquatonghop where mamon=" & Val(mamon) & " order by sbd"
            End If
        ElseIf (madv = "") Then
            If mamon = "" Then
                strSQL = "select * from ketquatonghop where isnull(madv) order by sbd,made"
            Else
                strSQL = "select * from ketquatonghop where mamon=" & Val(mamon) & " and isnull(madv) order by sbd"
            End If
        Else
            If mamon = "" Then
                strSQL = "select * from ketquatonghop where madv='" & Replace(madv, "'", "''") & "' order by sbd,made"
            Else
                strSQL = "select * from ketquatonghop where mamon=" & Val(mamon) & " and madv='" & Replace(madv, "'", "''") & "' order by sbd"
            End If
        End If
        myRS.Open(strSQL, cn)
        ' BOF and EOF both true means the query returned no rows.
        If myRS.EOF And myRS.BOF Then
            myRS.Close()
            rptDoc.Close()
            Me.Close()
            MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
        Else
            rptDoc.SetDataSource(myRS)
            ' Parameters are set by position, so this order must match the parameter order defined
            ' in the report file.
            rptDoc.SetParameterValue(0, ncthi)
            rptDoc.SetParameterValue(1, diadiem)
            rptDoc.SetParameterValue(2, ngaythi)
            rptDoc.SetParameterValue(3, mon)
            rptDoc.SetParameterValue(4, nhom)
            CrystalReportViewer1.ReportSource = rptDoc
        End If

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

End Class

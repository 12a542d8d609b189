' Shows the phodiem.rpt Crystal report over ketquatonghop rows chosen by the unit and subject
' picked on tkPhodiem. The form's load and resize handlers keep CrystalReportViewer1 covering a
' window half the size of the primary screen. When the viewer loads, the query is built and run on
' the shared cn connection, then bound to the report along with the subject and unit names as
' parameters. An empty result closes the form and shows a message.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Friend Class RptTkPhodiem
	Inherits System.Windows.Forms.Form
	Private Sub RptTkPhodiem_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Me.Top = 0
		Me.Left = 0
		
		Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2) 'Half the screen's width
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2) 'Half the screen's height
		
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub

	
	Private Sub RptTkPhodiem_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim strSQL As String = ""
        ' Val yields a number that becomes text here, so a code like "07" goes into the SQL
        ' unquoted as 7. A non-numeric entry gives 0.
        Dim mamon As String = Val(tkPhodiem.List2.Text)
        Dim mon As String = tkPhodiem.List1.Text
        Dim madv As String = Trim(tkPhodiem.List4.Text)
        Dim tendv As String = Trim(tkPhodiem.List3.Text)
        Dim myRS As New ADODB.Recordset
        Dim rptDoc As ReportDocument
        rptDoc = New ReportDocument

        rptDoc.Load(My.Application.Info.DirectoryPath & "\reports\phodiem.rpt")
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The text "NULL" means no unit filter, while an empty value selects rows whose madv is
        ' null. The subject filter is skipped when the first List1 entry is selected, whatever
        ' List2 holds.
        If madv = "NULL" Then
            If tkPhodiem.List1.SelectedIndex = 0 Then
                strSQL = "select * from ketquatonghop "
            Else
                strSQL = "select * from ketquatonghop where mamon=" & mamon
            End If
        ElseIf madv = "" Then
            If tkPhodiem.List1.SelectedIndex = 0 Then
                strSQL = "select * from ketquatonghop where isnull(madv)"
            Else
                strSQL = "select * from ketquatonghop where isnull(madv)and mamon=" & mamon
            End If
        Else
            If tkPhodiem.List1.SelectedIndex = 0 Then
                strSQL = "select * from ketquatonghop where madv = '" & Replace(madv, "'", "''") & "'"
            Else
                strSQL = "select * from ketquatonghop where madv = '" & Replace(madv, "'", "''") & "' and mamon=" & mamon
            End If
        End If
        myRS.Open(strSQL, cn)
        If myRS.EOF And myRS.BOF Then
            myRS.Close()
            rptDoc.Close()
            Me.Close()
            MsgBox("Không có dữ liệu thống kê", MsgBoxStyle.Information, "Info")
        Else
            rptDoc.SetDataSource(myRS)

            ' By position in the report, parameter 0 is the subject name and parameter 1 is the
            ' unit name.
            rptDoc.SetParameterValue(0, mon)
            rptDoc.SetParameterValue(1, tendv)
            CrystalReportViewer1.ReportSource = rptDoc
        End If

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

End Class

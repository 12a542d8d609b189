' Builds a filtered ketquatonghop query from the selections on tkPhodiem and shows the result in a
' Crystal Reports viewer with the tktheolop.rpt layout. The form opens at half the primary screen
' size, and its Resize handler keeps the viewer the same size as the form. The viewer's Load event
' chooses the filter by unit code and subject, runs the query, and passes the subject and unit
' captions as the report's two parameters. If no rows come back, it closes the form instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Friend Class Rpt_TK_theolop
	Inherits System.Windows.Forms.Form

    Private Sub RptTKtheolop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Each dimension becomes half the screen in pixels after the twips round trip; for
        ' example, a 1366 by 768 screen gives 683 by 384.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2)
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub


    Private Sub RptTKtheolop_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height

    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim mamon As Integer
        Dim tenmon As String
        Dim tendv As String
        Dim madv As String
        Dim strqrr As String
        strqrr = ""
        ' Val reads the leading number, so "12abc" gives 12 and non-numeric text gives 0. That
        ' number is later joined directly into the SQL.
        mamon = Val(tkPhodiem.List2.Text)
        ' The subject caption, as the score distribution report shows it.
        tenmon = tkPhodiem.List1.Text
        madv = Trim(tkPhodiem.List4.Text)
        tendv = Trim(tkPhodiem.List3.Text)
        Dim rs As New Recordset
        Dim cmd As New ADODB.Command
        Dim rptdocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        rptdocument.Load(My.Application.Info.DirectoryPath & "\reports\tktheolop.rpt")
        Cursor.Current = Cursors.WaitCursor
        ' The literal text "NULL" in List4 means no unit filter. With List1 at index 0 there is no
        ' subject filter either, so "select * from ketquatonghop" returns every row.
        If madv = "NULL" Then
            If tkPhodiem.List1.SelectedIndex = 0 Then
                strqrr = "select * from ketquatonghop "
            Else
                strqrr = "select * from ketquatonghop where mamon=" & mamon
            End If
        Else
            ' Otherwise the unit code always uses the ? placeholder. For example, a code with
            ' List2 "7" and a subject selected produces "where madv = ? and mamon=7".
            If tkPhodiem.List1.SelectedIndex = 0 Then
                strqrr = "select * from ketquatonghop where madv = ?"
            Else
                strqrr = "select * from ketquatonghop where madv = ? and mamon=" & mamon
            End If
            ' This adds one parameter, matching the one ? that either branch above contains, and
            ' is appended before the command runs.
            cmd.Parameters.Append(cmd.CreateParameter("madv", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, madv))
        End If
        cmd.ActiveConnection = cn
        cmd.CommandText = strqrr
        rs.Open(cmd)
        If rs.EOF And rs.BOF Then
            rs.Close()
            rptdocument.Close()
            Me.Close()
            MsgBox("Không có dữ liệu thống kê", MsgBoxStyle.Information, "Info")
        Else
            rptdocument.SetDataSource(rs)
            ' Parameter 0 takes the subject caption and parameter 1 the unit name, so
            ' tktheolop.rpt must declare them in that order.
            rptdocument.SetParameterValue(0, tenmon)
            rptdocument.SetParameterValue(1, tendv)
            Me.CrystalReportViewer1.ReportSource = rptdocument
        End If
        Cursor.Current = Cursors.Default
    End Sub
End Class

' Fills a Crystal Reports viewer with ketquatonghop rows chosen by the madv code on
' Para_ChonDvThongke, using the sotstheomon.rpt layout. Load sizes the form to half the primary
' screen, and Resize keeps the viewer covering the form. The viewer's Load event builds and runs
' the query, then either binds the data and the List1 text or closes the form when nothing is
' found.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Friend Class RptInsotsMon
	Inherits System.Windows.Forms.Form

    Private Sub RptInsotsMon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Halving the screen width in twips and converting back yields half the pixel width, so a
        ' 1280-pixel-wide screen gives 640.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2)
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub


    Private Sub RptInsotsMon_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height

    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim madv As String
        Dim tendv As String
        Dim strqrr As String
        ' Trimming means a selection of " TC " still matches "TC", and an all-blank selection
        ' takes the null branch.
        tendv = Trim(Para_ChonDvThongke.List1.Text)
        madv = Trim(Para_ChonDvThongke.List2.Text)
        Dim rs As New Recordset
        Dim cmd As New ADODB.Command
        Dim rptdocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        rptdocument.Load(My.Application.Info.DirectoryPath & "\reports\sotstheomon.rpt")
        Cursor.Current = Cursors.WaitCursor
        If madv = "TC" Then
            strqrr = "select * from ketquatonghop "
        Else
            ' An empty code selects only rows whose madv is null. Any other code besides "TC" goes
            ' through the ? parameter, which is limited to 255 characters.
            If madv = "" Then
                strqrr = "select * from ketquatonghop where isnull (madv)"
            Else
                strqrr = "select * from ketquatonghop where madv = ?"
                cmd.Parameters.Append(cmd.CreateParameter("madv", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, madv))
            End If
        End If
        cmd.ActiveConnection = cn
        cmd.CommandText = strqrr
        rs.Open(cmd)
        ' The recordset is opened before this check, so it is closed here before the form closes
        ' and the no-data message appears.
        If rs.EOF And rs.BOF Then
            rs.Close()
            rptdocument.Close()
            Me.Close()
            MsgBox("Không có dữ liệu thống kê", MsgBoxStyle.Information, "Info")
        Else
            rptdocument.SetDataSource(rs)
            ' The selected name fills report parameter 0, which sotstheomon.rpt must define first.
            rptdocument.SetParameterValue(0, tendv)
            Me.CrystalReportViewer1.ReportSource = rptdocument
        End If
        Cursor.Current = Cursors.Default
    End Sub
End Class

' Shows a results report from the ketquatonghop table, filtered by the madv, mamon and room chosen
' on the inkqtheophongmon form and sorted by phong, then sbd. The viewer's Load handler builds the
' SQL in strWhere in two stages: first the room condition, then the full SELECT that appends it,
' so the room step must run first. Five values from the same form become report parameters. The
' form sizes itself to half the primary screen, and the viewer follows the form's outer Width and
' Height on load and resize.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Friend Class RptInkqtheophongmon
    Inherits System.Windows.Forms.Form
    Private Sub RptInkqtheophongmon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 2)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 2)
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub
    Private Sub RptInkqtheophongmon_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim diadiem, donvitochuc, namhoc, strWhere, mamon, sochuso, kythi As String
        Dim madv, tenphong As String
        mamon = Trim(inkqtheophongmon.List2.Text)
        tenphong = Trim(inkqtheophongmon.List3.Text)
        madv = Trim(inkqtheophongmon.List5.Text)
        strWhere = ""
        kythi = inkqtheophongmon.Text1.Text
        donvitochuc = inkqtheophongmon.Text2.Text
        diadiem = inkqtheophongmon.Text3.Text
        namhoc = inkqtheophongmon.Text4.Text
        sochuso = inkqtheophongmon.List1.Text

        Dim r2 As New ADODB.Recordset
        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rptDoc.Load(My.Application.Info.DirectoryPath & "\reports\inkqtheophongmon.rpt")
        Cursor.Current = Cursors.WaitCursor
        ' The first fixed room entry adds no room condition, and the second selects rows whose
        ' phong is null.
        If tenphong = "Tất cả các phòng" Then
            strWhere = ""
        Else
            If tenphong = "Không số" Then
                strWhere = " and isnull(phong) "
            Else
                ' Val reads the leading number of the room text, e.g. "12" gives phong = 12 and
                ' "3A" gives 3; text with no leading digits gives 0.
                strWhere = " and phong = " & Val(tenphong)
            End If
        End If
        ' The text "NULL" in the subject list selects rows with a null mamon, and an empty madv
        ' likewise selects rows with a null madv.
        If mamon = "NULL" Then
            If madv = "" Then
                strWhere = "select * from ketquatonghop where isnull(madv) and  isnull(mamon) " & strWhere & " order by phong,sbd "
            Else
                ' Doubling single quotes keeps a quote inside madv from ending the SQL string
                ' literal, e.g. O'K becomes 'O''K'.
                strWhere = "select * from ketquatonghop where madv = '" & Replace(madv, "'", "''") & "' and  isnull(mamon) " & strWhere & " order by phong,sbd "
            End If
        Else
            If madv = "" Then
                strWhere = "select * from ketquatonghop where isnull(madv) and mamon=" & Val(mamon) & strWhere & " order by phong,sbd "
            Else
                strWhere = "select * from ketquatonghop where madv = '" & Replace(madv, "'", "''") & "' and mamon=" & Val(mamon) & strWhere & " order by phong,sbd "
            End If
        End If
        r2.Open(strWhere, cn)
        ' With no rows, the report document and the form are closed before the message appears, so
        ' no empty report is shown.
        If r2.EOF And r2.BOF Then
            r2.Close()
            rptDoc.Close()
            Me.Close()
            MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
        Else
            rptDoc.SetDataSource(r2)
            rptDoc.SetParameterValue(0, kythi)
            rptDoc.SetParameterValue(1, donvitochuc)
            rptDoc.SetParameterValue(2, diadiem)
            rptDoc.SetParameterValue(3, namhoc)
            rptDoc.SetParameterValue(4, sochuso)
            CrystalReportViewer1.ReportSource = rptDoc
        End If
        Cursor.Current = Cursors.Default
    End Sub

End Class

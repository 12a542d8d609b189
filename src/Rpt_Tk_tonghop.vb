' Shows a Crystal Reports summary of rows from the thongkediem table, filtered by choices read
' from the tkPhodiem form. On load the form takes half the primary screen and the viewer fills it,
' and each resize keeps it filling. When the viewer loads, a query is built from List1, List2 and
' List4, run on the shared connection cn, and bound to tkTonghop.rpt under the application folder.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Friend Class Rpt_TK_tonghop
    Inherits System.Windows.Forms.Form
    Private Sub RptTktonghop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Converting to twips and back cancels out, so a 1920-pixel-wide screen gives a 960-pixel
        ' form.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2)
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub
    Private Sub RptTktonghop_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrystalReportViewer1.Top = 0
        Me.CrystalReportViewer1.Left = 0
        Me.CrystalReportViewer1.Width = Me.Width
        Me.CrystalReportViewer1.Height = Me.Height
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim SQL As String = ""
        ' Val takes the leading number of the List2 text, or 0 if there is none, and this number
        ' is joined straight into the SQL.
        Dim mamon As Integer = Val(tkPhodiem.List2.Text)
        Dim madv As String = Trim(tkPhodiem.List4.Text)

        Dim Rs As Recordset = New Recordset, Report As ReportDocument
        Report = New ReportDocument
        Report.Load(My.Application.Info.DirectoryPath & "\reports\tkTonghop.rpt")
        Dim Cmd As Command = New Command
        ' The literal text "NULL" in List4 means no unit filter.
        If madv = "NULL" Then
            ' Index 0 in List1 means every subject, so no mamon filter is added.
            If tkPhodiem.List1.SelectedIndex = 0 Then
                SQL = "select * from thongkediem "
            Else
                SQL = "select * from thongkediem where mamon=" & mamon
            End If
        Else
            If tkPhodiem.List1.SelectedIndex = 0 Then
                SQL = "select * from thongkediem where madv = ?"
            Else
                SQL = "select * from thongkediem where madv = ? and mamon=" & mamon
            End If
            ' The size is kept at least 1, so an empty unit code still gives a valid
            ' parameter length. The value is bound as a parameter rather than joined into the SQL.
            Cmd.Parameters.Append(Cmd.CreateParameter("madv", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(madv), 1), madv))
        End If

        Cmd.ActiveConnection = cn
        Cmd.CommandText = SQL
        Rs.Open(Cmd)


        ' EOF and BOF both true means the query returned no rows. The form is closed before the
        ' message is shown.
        If Rs.EOF And Rs.BOF Then
            Rs.Close()
            Report.Close()
            Me.Close()
            MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
        Else
            Report.SetDataSource(Rs)
            Me.CrystalReportViewer1.ReportSource = Report
        End If
        Cursor.Current = Cursors.Default
    End Sub
End Class

' Shows the ketquatheolop Crystal report of rows from ketquatonghop, with its inputs read from the
' inkqtheoSbd form. Load and resize place the form at half the primary screen's size and keep the
' viewer filling it. When the viewer loads, the chosen code values decide which of four
' parameterized queries runs through one ADODB.Command on cn. An empty result closes the form with
' a message; otherwise the rows and five caption parameters feed the report.
Option Strict Off 
Option Explicit On 
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class Rpt_InketquatheoLop
	
	Private Sub RptInketquatheoLop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Top = 0
		Me.Left = 0
		Me.Width = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / 2))
		Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / 2))
		
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
	
	Private Sub RptInketquatheoLop_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		CrystalReportViewer1.Top = 0
		CrystalReportViewer1.Left = 0
		CrystalReportViewer1.Width = Me.Width
		CrystalReportViewer1.Height = Me.Height
	End Sub
	
	Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
		Dim diadiem As String
		Dim ky As String
		Dim nhom As String
        Dim ngaythi As String
        Dim madv As String
        Dim mamon As String
        Dim mon As String
		Dim rpt As ReportDocument
		Dim rs As Recordset
		Dim cmd As New ADODB.Command
		Dim sql As String = ""
		ky = inkqtheoSbd.Text1.Text
		diadiem = inkqtheoSbd.Text2.Text
        ngaythi = inkqtheoSbd.Text3.Text
        nhom = inkqtheoSbd.Text4.Text
        ' Only this value is trimmed, so a padded TC still matches the check below.
        madv = Trim(inkqtheoSbd.List3.Text)
        mamon = inkqtheoSbd.List4.Text
        mon = inkqtheoSbd.List1.Text
		rs = New Recordset
		rpt = New ReportDocument
		rpt.Load(My.Application.Info.DirectoryPath & "\reports\ketquatheolop.rpt")
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
        ' mon becomes the subject caption: a fixed all-subjects text when no subject code is
        ' given, otherwise the list text with a prefix.
        If mamon = "" Then
            mon = "Tất cả các môn"
        Else
            mon = "Môn: " & mon
        End If

        ' When the code is TC, no madv filter applies, and an empty subject code drops the mamon
        ' filter as well, which gives four query shapes in all.
        If madv = "TC" Then
            If mamon = "" Then
                sql = "select * from ketquatonghop order by lop,sbd"
            Else
                sql = "select * from ketquatonghop where mamon=? order by lop,sbd"
                ' Val reads the leading number, so "12" binds 12 and non-numeric text binds 0; a
                ' fixed-size double needs no size argument.
                cmd.Parameters.Append(cmd.CreateParameter("mamon", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , Val(mamon)))
            End If
        Else
            If mamon = "" Then
                sql = "select * from ketquatonghop where madv=? order by lop,sbd, made"
                ' A variable-length ADO parameter needs a size of at least 1, so an empty
                ' madv still binds.
                cmd.Parameters.Append(cmd.CreateParameter("madv", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(madv), 1), madv))
            Else
                sql = "select * from ketquatonghop where mamon=? and madv = ? order by lop,sbd"
                ' ADO binds ? placeholders by position, so mamon must be appended before madv to
                ' match the where clause.
                cmd.Parameters.Append(cmd.CreateParameter("mamon", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , Val(mamon)))
                cmd.Parameters.Append(cmd.CreateParameter("madv", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(madv), 1), madv))
            End If
        End If
		' The command needs its connection and text set before rs.Open(cmd) runs it.
		cmd.ActiveConnection = cn
		cmd.CommandText = sql
		rs.Open(cmd)
		' An empty recordset leaves the viewer without a report.
		If (rs.EOF And rs.BOF) Then
			rs.Close()
			rpt.Close()
			Me.Close()
			MsgBox("Không có dữ liệu để in", MsgBoxStyle.Information, "Info")
		Else
			rpt.SetDataSource(rs)
			' Report parameters are positional, and index 3 takes the subject caption built above
			' rather than the raw list text.
			rpt.SetParameterValue(0, ky)
			rpt.SetParameterValue(1, diadiem)
            rpt.SetParameterValue(2, ngaythi)
            rpt.SetParameterValue(3, mon)
            rpt.SetParameterValue(4, nhom)
			CrystalReportViewer1.ReportSource = rpt
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
End Class

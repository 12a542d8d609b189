''' <summary>
''' Lists scanned answer sheets that are flagged for review, lets the user mark each one, and writes
''' those marks back to the database. showbaiduyet fills the grid from the baicanduyetlai table
''' through an ADO recordset, and the load event and both reload paths call it. Double-clicking the
''' status column cycles a row's mark and sets change, which makes the close and reload buttons ask
''' to save first. Double-clicking any other cell hands that row to HT_1_bai_duyetlai.
''' Command2_Click applies the marks to bailam and chitietbailam through parameterised commands
''' built by NewCommand, then reloads the grid.
''' </summary>
Friend Class HT_CacBaiduyetlai
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set when a status cell has been edited since the last load, and cleared by each reload.
	''' </summary>
	Public change As Boolean
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim ans As MsgBoxResult
		
		If change = True Then
			ans = MsgBox("Bạn muốn lưu các thay đổi trước khi thoát?", MsgBoxStyle.YesNo, "Save changes")
            If ans = MsgBoxResult.Yes Then Command2_Click(Command2, New System.EventArgs())
        End If
		' Answering Yes saves first, and with either answer the form then closes and Main is
		' shown.
		Me.Close()
		Main.Show()
	End Sub
	
	
	Private Sub showbaiduyet()
		
		Dim rs As New ADODB.Recordset
		Dim sSQL As String
        Dim da As System.Data.OleDb.OleDbDataAdapter
		Dim i As Integer
        Dim ds As DataSet
		
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        i = 0
		' When checked, every flagged sheet is shown; otherwise only rows whose status reads as 1
		' are listed.
		If Check1.CheckState = CheckState.Checked Then
			sSQL = "SELECT filename, sbd, made, socautrong, sotlnhieu, lydo, trangthai, fileoutput FROM [baicanduyetlai] order by lydo, socautrong, sotlnhieu "
		Else
			sSQL = "SELECT filename, sbd, made, socautrong, sotlnhieu, lydo, trangthai, fileoutput FROM [baicanduyetlai] where val(trangthai)=1 order by lydo, socautrong, sotlnhieu"
        End If
		' Each call opens a new recordset on the shared connection cn.
		rs.Open(sSQL, cn)
		
		ds = New DataSet("Phiếu cần duyệt lại")

		da = New System.Data.OleDb.OleDbDataAdapter
		' This Fill overload copies the rows of the open ADO recordset into a new table named
		' baicanduyetlai in the DataSet.
		da.Fill(ds, rs, "baicanduyetlai")
        DataGridView1.DataSource = ds.Tables("baicanduyetlai")
        ' Columns are set by position, so they rely on the field order of the SELECT above.
        DataGridView1.Columns(0).Width = 400
        DataGridView1.Columns(1).Width = 50
        DataGridView1.Columns(2).Width = 50
        DataGridView1.Columns(3).Width = 70
        DataGridView1.Columns(4).Width = 70
        DataGridView1.Columns(5).Width = 200
        DataGridView1.Columns(6).Width = 100
        DataGridView1.Columns(7).Width = 400
        DataGridView1.Columns(0).HeaderText = "File ảnh gốc"
        DataGridView1.Columns(1).HeaderText = "SBD"
        DataGridView1.Columns(2).HeaderText = "Mã đề"
        DataGridView1.Columns(3).HeaderText = "Bỏ trống"
        DataGridView1.Columns(4).HeaderText = "Tô nhiều P.Án"
        DataGridView1.Columns(5).HeaderText = "Lý do xem lại"
        DataGridView1.Columns(6).HeaderText = "Duyệt"
        DataGridView1.Columns(7).HeaderText = "File ảnh xử lí"
        Label4.Text = String.Format("Có {0} phiếu cần duyệt", DataGridView1.Rows.Count)
        ' The grid now matches the database, so there is nothing left to save.
        change = False
		Command2.Enabled = False
		
	End Sub
	
	Private Sub RevisedSheets_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.Show()
    End Sub
	
	Private Sub HT_CacBaiduyetlai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		showbaiduyet()
	End Sub
	
	''' <summary>
	''' Builds an ADO command on the shared connection with one positional wide-string input
	''' parameter per value, in the order given, to match the ? markers in sql.
	''' </summary>
	Private Function NewCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
		Dim cmd As New ADODB.Command
		cmd.ActiveConnection = cn
		cmd.CommandText = sql
		For Each v As String In values
			' The size is at least 1, so an empty value still gets a nonzero parameter size.
			cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(v), 1), v))
		Next
		Return cmd
	End Function
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim i As Integer
        Dim sqlstring As String
        Dim r As ADODB.Recordset
        Dim trangthai As String
        Dim filename As String
		Dim IDfile As String

        IDfile = ""
        Dim n As Integer = 0
        ' Only the leading digit of each row's status decides the action, and rows marked 1 are
        ' not written.
        For i = 0 To DataGridView1.Rows.Count - 1
            filename = DataGridView1.Rows(i).Cells(0).Value
            trangthai = DataGridView1.Rows(i).Cells(6).Value
            If Val(trangthai.Substring(0, 1)) = 0 Then
                sqlstring = "select mafile from bailam where filename=?"
                r = New ADODB.Recordset
                r.Open(NewCommand(sqlstring, filename))
                ' Only sheets found in bailam are updated and counted in n.
                If Not r.EOF Then
                    ' A sheet with no mafile has no detail rows to delete.
                    If Not DBNull.Value.Equals(r.Fields("mafile").Value) Then
                        IDfile = r.Fields("mafile").Value
                        ' All detail rows for the sheet's mafile are removed before its status is
                        ' reset.
                        sqlstring = "delete from chitietbailam where mafile=" & IDfile
                        cn.Execute(sqlstring)
                    End If
                    ' The status written is the trimmed cell text, for example "0-Chấm lại".
                    sqlstring = "Update bailam set trangthai = ?, nhatky='Yeu cau cham lai, ket qua da xoa' where filename = ?"
                    NewCommand(sqlstring, Trim(DataGridView1.Rows(i).Cells(6).Value), filename).Execute()
                    n = n + 1
                End If
                r.Close()
            ElseIf Val(trangthai.Substring(0, 1)) = 2 Then
                sqlstring = "Update bailam set trangthai = ? where filename = ?"
                ' Rows with status 2 store the cell text untrimmed, for example "2- OK " with its
                ' trailing space.
                NewCommand(sqlstring, trangthai, filename).Execute()
            End If
        Next
        If n > 0 Then
            MsgBox("Có " + Str(n) + " file(s) được yêu cầu chấm lại ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
        End If
        ' Reloading also clears change and disables Command2.
        showbaiduyet()
	End Sub
	
	Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
		Dim ans As MsgBoxResult
		
		If change = True Then
			ans = MsgBox("Bạn muốn lưu các thay đổi trước khi reload?", MsgBoxStyle.YesNo, "Save changes")
			' Saving ends with its own reload, so both answers refresh the grid.
			If ans = MsgBoxResult.Yes Then
				Command2_Click(Command2, New System.EventArgs())
			Else
				showbaiduyet()
			End If
		Else
			showbaiduyet()
		End If
		
	End Sub
	
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim col, made, sbd, temp, fileout, tenfile As String
        Dim t As Integer
        Dim tr As String
        col = DataGridView1.CurrentCell.ColumnIndex
        If col = 6 Then
            tr = DataGridView1.CurrentCell.Value
            ' The status cycles from 0 to 1 to 2 and back to 0 using its leading digit. For
            ' example, "2- OK " gives Val 2, plus 1 is 3, and 3 Mod 3 is 0, so the cell becomes
            ' "0-Chấm lại".
            t = (Val(tr.Substring(0, 1)) + 1) Mod 3
            temp = ""
            Select Case t
                Case 0
                    temp = "0-Chấm lại"
                Case 1
                    temp = "1"
                Case 2
                    temp = "2- OK "
            End Select
            DataGridView1.CurrentCell.Value = temp
            change = True
            Command2.Enabled = True
        Else
            tenfile = DataGridView1.CurrentRow.Cells(0).Value
            fileout = DataGridView1.CurrentRow.Cells(7).Value
            sbd = DataGridView1.CurrentRow.Cells(1).Value & ""
            made = DataGridView1.CurrentRow.Cells(2).Value & ""
            ' The row's SBD, code, original file and processed file are passed on, and the grid
            ' row index is kept in rowcur.
            HT_1_bai_duyetlai.show_answer(sbd, CShort(made), tenfile, fileout)
            HT_1_bai_duyetlai.rowcur = DataGridView1.CurrentRow.Index
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class

' Imports rows of student data from a table in an Access file the user picks into the thisinh
' table of the application's own tracnghiem.mdb. Loading the form opens the file dialog and stores
' the chosen path in Text1. Mofile then lists that file's user tables in List1, and selecting a
' table fills List2 to List8 with its column names behind a leading blank entry. Command1 reads
' the chosen columns, maps them onto madv, masv, holot, ten, lop, ngaysinh and noisinh, and
' inserts each row whose masv is not already present. Each handler opens its own Jet connection
' from the path in Text1, so that text box is the state they share.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Nhapkhau
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Builds one SELECT over the source table that lists the four required columns and then any
	''' optional ones chosen. It reads the rows through ckn2 and inserts them through ckn one at a
	''' time. A blank list selection, which is the empty first entry added by
	''' List1_SelectedIndexChanged, means the column is not mapped.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim ckn As New ADODB.Connection
		Dim ckn2 As New ADODB.Connection
		Dim rds As New ADODB.Recordset
		Dim rda As New ADODB.Recordset
        Dim sSQL As String
        Dim sSQL1 As String
        Dim source As String
        Dim target As String
        Dim truongHolot As String
		Dim truongTen As String
		Dim truongMadv As String
		Dim truongMasv As String
		Dim truongLop As String
		Dim truongNgaysinh As String
		Dim truongNoisinh As String
        Dim sqlInsert As String
        Dim sqlValues As String
        Dim l_count As Integer

		ckn.Provider = "Microsoft.Jet.OLEDB.4.0"
		ckn2.Provider = "Microsoft.Jet.OLEDB.4.0"
        ' Once Provider is set, Jet takes a bare file path as the connection string, both for the
        ' working database and for the picked file in Text1.
        ckn.ConnectionString = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
        target = Trim(Text1.Text)
		ckn2.ConnectionString = target
		ckn.Open()
		ckn2.Open()
		source = List1.Text
		truongMadv = List7.Text
		truongMasv = List6.Text
		truongHolot = List2.Text
		truongTen = List3.Text
		truongNgaysinh = List4.Text
		truongNoisinh = List5.Text
		truongLop = List8.Text
		' Ngaysinh, Noisinh and Lop may stay blank, and are then left out of the query.
		If truongMadv = "" Or truongMasv = "" Or truongHolot = "" Or truongTen = "" Then
			MsgBox("Phải chọn đủ các trường bắt buộc (*)")
			ckn.Close()
			ckn2.Close()
		Else
			sSQL = "select all " & truongMadv & "," & truongMasv & "," & truongHolot & "," & truongTen
			If truongNgaysinh <> "" Then
				sSQL = sSQL & "," & truongNgaysinh
			End If
			If truongNoisinh <> "" Then
				sSQL = sSQL & "," & truongNoisinh
			End If
			If truongLop <> "" Then
				sSQL = sSQL & "," & truongLop
			End If
			sSQL = sSQL & " from [" & source & "]"
			rds.Open(sSQL, ckn2)
			Dim k As MsgBoxResult = MsgBox("Nhập dữ liệu thí sinh từ bảng '" & source & "'?", MsgBoxStyle.OkCancel, "Confirm")
            If k = MsgBoxResult.Ok Then

                l_count = 0
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Do While Not rds.EOF
                    ' Only rows whose required and class (when chosen) columns are all text columns
                    ' (adVarWChar) are imported; any other row is skipped without a message.
                    If rds.Fields(truongMadv).Type = ADODB.DataTypeEnum.adVarWChar And rds.Fields(truongMasv).Type = ADODB.DataTypeEnum.adVarWChar And rds.Fields(truongHolot).Type = ADODB.DataTypeEnum.adVarWChar And rds.Fields(truongTen).Type = ADODB.DataTypeEnum.adVarWChar And (truongLop = "" OrElse rds.Fields(truongLop).Type = ADODB.DataTypeEnum.adVarWChar) Then
                        sqlInsert = "insert into thisinh (madv,masv, holot,ten, lop"
                        ' Each value is cut to a fixed length and its single quotes are doubled
                        ' before it goes into the SQL text, e.g. a masv of SV12345678 becomes
                        ' 'SV123456' and O'Hara becomes 'O''Hara'. lop is always written, as ''
                        ' when no class column is mapped.
                        sqlValues = " values ('" & Replace(Strings.Left(rds.Fields(truongMadv).Value, 2), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truongMasv).Value, 8), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truongHolot).Value, 50), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truongTen).Value, 10), "'", "''") & "', '" & If(truongLop = "", "", Replace(Strings.Left(rds.Fields(truongLop).Value, 5), "'", "''")) & "'"
                        If truongNgaysinh <> "" Then
                            ' A birth date is added only when the field holds a string that IsDate
                            ' accepts, and it is written as dd/mm/yyyy. Values stored as Date, or
                            ' text that does not parse, leave ngaysinh out of the insert.
                            If VarType(rds.Fields(truongNgaysinh).Value) = vbString Then
                                If IsDate(rds.Fields(truongNgaysinh).Value) Then
                                    sqlInsert = sqlInsert & ", ngaysinh"
                                    sqlValues = sqlValues & ",'" & VB6.Format(CDate(rds.Fields(truongNgaysinh).Value), "dd/mm/yyyy") & "'"
                                End If
                            End If
                        End If
                        If truongNoisinh <> "" Then
                            ' noisinh is added only for string values, cut to 50 characters; a
                            ' Null value has another VarType and is skipped.
                            If VarType(rds.Fields(truongNoisinh).Value) = vbString Then
                                sqlInsert = sqlInsert & ", noisinh"
                                sqlValues = sqlValues & ",'" & Replace(Strings.Left(rds.Fields(truongNoisinh).Value, 50), "'", "''") & "'"
                            End If
                        End If
                        sSQL = sqlInsert & ") " & sqlValues & ")"
                        ' The ID is looked up cut to 8 characters, as it is inserted.
                        sSQL1 = "SELECT MASV FROM THISINH WHERE MASV='" & Replace(Strings.Left(rds.Fields(truongMasv).Value, 8), "'", "''") & "'"
                        ' rda is reopened for every row and closed before the next one. An empty
                        ' result means the ID is new, so the row is inserted and counted. Repeats
                        ' within the source are caught as well, because earlier inserts are
                        ' already in thisinh.
                        rda.Open(sSQL1, ckn)
                        If rda.EOF = True Then
                            ckn.Execute(sSQL)
                            l_count = l_count + 1
                        End If
                        rda.Close()

                    End If
                    rds.MoveNext()
                Loop
                ' l_count holds only the rows actually inserted, not the rows read or skipped.
                MsgBox(l_count & " mẩu tin đã được nhập khẩu", MsgBoxStyle.Information, "Info")
                rds.Close()
            End If
            ckn.Close()
            ckn2.Close()
        End If
        ' Reached on every path, so the wait cursor set before the loop is always restored.
        System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Fills List1 with the picked file's tables from the Jet schema rowset, dropping any name that
	''' starts with MSYS in any letter case. If the path equals the working database, compared
	''' case-insensitively, all lists are cleared instead, so that database is never offered as a
	''' source. Any error while opening or reading jumps to L1 and shows a format error message.
	''' </summary>
	Private Sub Mofile()
		Dim cnn As New ADODB.Connection
        Dim target As String
		Dim rds As New ADODB.Recordset
		target = Trim(Text1.Text)
		' An empty path leaves all lists as they are.
		If target = "" Then Exit Sub
		On Error GoTo L1    'Bat loi
		cnn.Provider = "Microsoft.Jet.OLEDB.4.0"
		cnn.ConnectionString = target
		'bat chuoi kn ma xac nhan du lieu
        Dim thisCN As String
        thisCN = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
        '	thisCN ==> chuoi kn cua CSDL lam viec
		List1.Items.Clear()
		If UCase(cnn.ConnectionString) <> UCase(thisCN) Then
			'kiem tra file chon khac CSDL life thi danh sach table
			cnn.Open()
			rds = cnn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
            While Not rds.EOF
                If UCase(Strings.Left(rds.Fields("table_name").Value, 4)) <> "MSYS" Then
                    List1.Items.Add(rds.Fields("table_name").Value)
                End If
                rds.MoveNext()
            End While
			If List1.Items.Count > 0 Then
				' Selecting the first table raises List1_SelectedIndexChanged, which loads that
				' table's columns.
				List1.SelectedIndex = 0
			Else
				List1.SelectedIndex = -1
			End If
			rds.Close()
			cnn.Close()
		Else
			'Xoa danh sach table neu dung CSDL lam viec
			List1.Items.Clear()
			List2.Items.Clear()
			List3.Items.Clear()
			List4.Items.Clear()
			List5.Items.Clear()
			List6.Items.Clear()
			List7.Items.Clear()
			List8.Items.Clear()
		End If
		Exit Sub
L1: 
		MsgBox("Lỗi: tập tin không phải là Access hoặc không đúng phiên bản Access", MsgBoxStyle.Critical, "Format Error")
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		CommonDialog1Open.Filter = "Access (*.mdb)|*.mdb|All files (*.*)|*.*"
		CommonDialog1Open.DefaultExt = "mdb"
		CommonDialog1Open.Title = "File to Import"
		' The dialog starts in the application's database folder and defaults to .mdb files.
		CommonDialog1Open.InitialDirectory = My.Application.Info.DirectoryPath & "\database"
		CommonDialog1Open.ShowDialog()
		Text1.Text = Trim(CommonDialog1Open.FileName)
		
		' Mofile reads Text1, so it must run after the file name is stored there.
		Mofile()
	End Sub
	
	
	Public Sub Nhapkhau_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Runs the browse handler directly, so the form asks for a source file as soon as it
		' loads.
		Command3_Click(Command3, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Opens the selected table with SELECT * only to read its field names; none of its rows are
	''' used.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		Dim cnn As New ADODB.Connection
		Dim rds As New ADODB.Recordset
		Dim i As Integer
		Dim n As Integer
		Dim sSQL As String
		Dim target As String
		
		target = Trim(Text1.Text)
		cnn.Provider = "Microsoft.Jet.OLEDB.4.0"
		cnn.ConnectionString = target
		cnn.Open()
		List2.Items.Clear()
		List3.Items.Clear()
		List4.Items.Clear()
		List5.Items.Clear()
		List6.Items.Clear()
		List7.Items.Clear()
		List8.Items.Clear()
		' Each list starts with an empty entry at index 0, which Command1_Click reads as "not
		' mapped". Selecting index 0 below therefore leaves every mapping blank by default.
		List2.Items.Add("")
		List3.Items.Add("")
		List4.Items.Add("")
		List5.Items.Add("")
		List6.Items.Add("")
		List7.Items.Add("")
		List8.Items.Add("")
		sSQL = "select * from [" & List1.Text & "]"
		rds.Open(sSQL, cnn)
		i = rds.Fields.Count
		For n = 0 To i - 1
			List2.Items.Add(rds.Fields(n).Name)
			List3.Items.Add(rds.Fields(n).Name)
			List4.Items.Add(rds.Fields(n).Name)
			List5.Items.Add(rds.Fields(n).Name)
			List6.Items.Add(rds.Fields(n).Name)
			List7.Items.Add(rds.Fields(n).Name)
			List8.Items.Add(rds.Fields(n).Name)
		Next 
		' With no fields, only the blank entry exists, and the selection is cleared instead.
		If i > 0 Then
			List2.SelectedIndex = 0
			List3.SelectedIndex = 0
			List4.SelectedIndex = 0
			List5.SelectedIndex = 0
			List6.SelectedIndex = 0
			List7.SelectedIndex = 0
			List8.SelectedIndex = 0
		Else
			List2.SelectedIndex = -1
			List3.SelectedIndex = -1
			List4.SelectedIndex = -1
			List5.SelectedIndex = -1
			List6.SelectedIndex = -1
			List7.SelectedIndex = -1
			List8.SelectedIndex = -1
		End If
		rds.Close()
		cnn.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Nhapkhau
	Inherits System.Windows.Forms.Form
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim ckn As New ADODB.Connection
		Dim ckn2 As New ADODB.Connection
		Dim rds As New ADODB.Recordset
		Dim rda As New ADODB.Recordset
        Dim sSQL As String
        Dim sSQL1 As String
        Dim source As String
        Dim target As String
        Dim truong1 As String
		Dim truong2 As String
		Dim truong3 As String
		Dim truong4 As String
		Dim truong6 As String
		Dim truong7 As String
		Dim truong8 As String
        Dim cnTemp As String
        Dim cnTemp2 As String
        Dim l_count As Integer

		ckn.Provider = "Microsoft.Jet.OLEDB.4.0"
		ckn2.Provider = "Microsoft.Jet.OLEDB.4.0"
        ckn.ConnectionString = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
        target = Trim(Text1.Text)
		ckn2.ConnectionString = target
		ckn.Open()
		ckn2.Open()
		source = List1.Text
		truong3 = List7.Text
		truong4 = List6.Text
		truong1 = List2.Text
		truong2 = List3.Text
		truong7 = List4.Text
		truong8 = List5.Text
		truong6 = List8.Text
		' Unit, ID, surname and given name are required, matching the fields marked * on the form.
		If truong3 = "" Or truong4 = "" Or truong1 = "" Or truong2 = "" Then
			MsgBox("Phải chọn đủ các trường bắt buộc (*)")
			ckn.Close()
			ckn2.Close()
		Else
			sSQL = "select all " & truong3 & "," & truong4 & "," & truong1 & "," & truong2
			If truong7 <> "" Then
				sSQL = sSQL & "," & truong7
			End If
			If truong8 <> "" Then
				sSQL = sSQL & "," & truong8
			End If
			If truong6 <> "" Then
				sSQL = sSQL & "," & truong6
			End If
			sSQL = sSQL & " from [" & source & "]"
			rds.Open(sSQL, ckn2)
			Dim k As MsgBoxResult = MsgBox("Nhập dữ liệu thí sinh từ bảng '" & source & "'?", MsgBoxStyle.OkCancel, "Confirm")
            If k = MsgBoxResult.Ok Then

                l_count = 0
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Do While Not rds.EOF
                    ' Only rows whose required, class (when chosen) and birthplace columns are all ADO type 202
                    ' (adVarWChar, a text column) are imported; any other row is skipped without a
                    ' message.
                    If rds.Fields(truong3).Type = 202 And rds.Fields(truong4).Type = 202 And rds.Fields(truong1).Type = 202 And rds.Fields(truong2).Type = 202 And (truong6 = "" OrElse rds.Fields(truong6).Type = 202) Then
                        cnTemp = "insert into thisinh (madv,masv, holot,ten, lop"
                        ' Each value is cut to its column width (unit 2, ID 8, surname 50, given
                        ' name 10, class 5) and single quotes are doubled so the text stays inside
                        ' its literal, e.g. O'Hara becomes O''Hara.
                        cnTemp2 = " values ('" & Replace(Strings.Left(rds.Fields(truong3).Value, 2), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truong4).Value, 8), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truong1).Value, 50), "'", "''") & "','" & Replace(Strings.Left(rds.Fields(truong2).Value, 10), "'", "''") & "', '" & If(truong6 = "", "", Replace(Strings.Left(rds.Fields(truong6).Value, 5), "'", "''")) & "'"
                        If truong7 <> "" Then
                            Dim vType As Integer
                            vType = VarType(rds.Fields(truong7).Value)
                            If vType = vbString Then
                                Dim vTemp As Boolean
                                vTemp = IsDate(rds.Fields(truong7).Value)
                                If vTemp = True Then
                                    cnTemp = cnTemp & ", ngaysinh"
                                    ' The birth date is written only when the source value is a
                                    ' string that IsDate accepts, re-formatted as dd/mm/yyyy text,
                                    ' e.g. "2001-03-05" becomes "05/03/2001".
                                    cnTemp2 = cnTemp2 & ",'" & VB6.Format(CDate(rds.Fields(truong7).Value), "dd/mm/yyyy") & "'"
                                End If
                            End If
                        End If
                        If truong8 <> "" Then
                            Dim vType As Integer
                            vType = VarType(rds.Fields(truong8).Value)
                            If vType = vbString Then
                                cnTemp = cnTemp & ", noisinh"
                                cnTemp2 = cnTemp2 & ",'" & Replace(Strings.Left(rds.Fields(truong8).Value, 50), "'", "''") & "'"
                            End If
                        End If
                        sSQL = cnTemp & ") " & cnTemp2 & ")"
                        ' The ID is looked up cut to 8 characters, as it is inserted.
                        sSQL1 = "SELECT MASV FROM THISINH WHERE MASV='" & Replace(Strings.Left(rds.Fields(truong4).Value, 8), "'", "''") & "'"
                        rda.Open(sSQL1, ckn)
                        ' Insert only when the ID is not already in thisinh, so repeating an
                        ' import adds nothing twice; l_count counts inserted rows only.
                        If rda.EOF = True Then
                            ckn.Execute(sSQL)
                            l_count = l_count + 1
                        End If
                        rda.Close()

                    End If
                    rds.MoveNext()
                Loop
                MsgBox(l_count & " mẩu tin đã được nhập khẩu", MsgBoxStyle.Information, "Info")
                rds.Close()
            End If
            ckn.Close()
            ckn2.Close()
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	Private Sub Mofile()
		Dim cnn As New ADODB.Connection
        Dim target As String
		Dim rds As New ADODB.Recordset
		target = Trim(Text1.Text)
		' An empty path, such as when no file was chosen, leaves the lists unchanged.
		If target = "" Then Exit Sub
		' Any failure while opening or reading the file ends in the format error message.
		On Error GoTo L1    'Bat loi
		cnn.Provider = "Microsoft.Jet.OLEDB.4.0"
		cnn.ConnectionString = target
		'bat chuoi kn ma xac nhan du lieu
        Dim thisCN As String
        thisCN = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
        '	thisCN ==> chuoi kn cua CSDL lam viec
		List1.Items.Clear()
		' The chosen file is compared with the grading database path ignoring case; if they match,
		' no tables are listed and all lists are cleared, so a file cannot be imported into
		' itself.
		If UCase(cnn.ConnectionString) <> UCase(thisCN) Then
			'kiem tra file chon khac CSDL life thi danh sach table
			cnn.Open()
			rds = cnn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
            While Not rds.EOF
                ' Access system tables start with MSys and are left out.
                If UCase(Strings.Left(rds.Fields("table_name").Value, 4)) <> "MSYS" Then
                    List1.Items.Add(rds.Fields("table_name").Value)
                End If
                rds.MoveNext()
            End While
			If List1.Items.Count > 0 Then
				' Selecting the first table fires List1_SelectedIndexChanged, which fills the
				' field lists.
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
		CommonDialog1Open.InitialDirectory = My.Application.Info.DirectoryPath & "\database"
		CommonDialog1Open.ShowDialog()
		Text1.Text = Trim(CommonDialog1Open.FileName)
		
		Mofile()
	End Sub
	
	
	Public Sub Nhapkhau_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Opening the form goes straight to the file picker.
		Command3_Click(Command3, New System.EventArgs())
	End Sub
	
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
		' The blank first entry lets an optional field stay unmapped; index 0 selects it by
		' default.
		List2.Items.Add("")
		List3.Items.Add("")
		List4.Items.Add("")
		List5.Items.Add("")
		List6.Items.Add("")
		List7.Items.Add("")
		List8.Items.Add("")
		' All columns are opened only to read their names.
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

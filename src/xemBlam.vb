''' <summary>
''' Lets the user browse a candidate's graded answer files and their results. Combo1 lists distinct
''' sbd values whose trangthai is numerically above zero. Picking one fills Combo2 with that
''' candidate's made values and the personal fields from thisinh. Each sbd/made pair loads bailam
''' rows into three index-aligned lists: List1 names, List2 outputs and List3 mafile. show_answer
''' reads the selected List1 name to fill the score boxes and the per-question grid, and the other
''' buttons open, zoom or reset the selected file.
''' </summary>
Friend Class xemBlam
	Inherits System.Windows.Forms.Form
	Private m_PanStartPoint As New Point

	''' <summary>
	''' Sets each button from the current List1/List2 selection. Command1 needs an existing output
	''' file, and Command2/Command3 need an existing input file with a JPG extension. It runs after
	''' every list reload and selection change.
	''' </summary>
	Private Sub batnuttuongung()
		Dim st As String
		Dim st2 As String
		Dim s As String
		' Combo2_KeyDown checks this flag to choose where Enter moves focus.
		CommandButton1.Enabled = True
		st = List1.Text
		st2 = List2.Text
		Command1.Enabled = DiskUtil_Module.checkFile(st2)
		Command2.Enabled = False
		Command3.Enabled = False
		If DiskUtil_Module.checkFile(st) Then
			' Compares the dot plus at most the next three characters, ignoring case, so "a.jpg"
			' matches ".JPG" and a name with no dot gives "".
			s = Strings.Left(IO.Path.GetExtension(st), 4).ToUpper
			' A ".jpeg" name cuts down to ".JPE", so both buttons stay off for it.
			If s = ".JPG" Then
				Command2.Enabled = True
				Command3.Enabled = True
			End If
		End If
	End Sub

	''' <summary>
	''' Reloads the three lists for the Combo1/Combo2 pair, one item per row in each. Index i
	''' therefore names the same bailam row in all three, which List1_SelectedIndexChanged and
	''' Command3 rely on.
	''' </summary>
	Private Sub laybaivoiSBD_MADE()
		Dim sSQL As String
		Dim rs As New ADODB.Recordset
		TextBox1.Text = ""
		Text2.Text = ""
		Dim SBD As String
		Dim MADE As Integer
		List1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		SBD = Combo1.Text
		' Val turns non-numeric text into a number instead of failing: "" gives 0 and "12abc"
		' gives 12, so the query always runs.
		MADE = CInt(Val(Combo2.Text))
		sSQL = "select filename, fileoutput, mafile from bailam where sbd = '" & Replace(SBD, "'", "''") & "' and made= " & MADE
		rs.Open(sSQL, cn)
		While Not rs.EOF
			List1.Items.Add(rs("filename").Value)
			List3.Items.Add(rs("mafile").Value)
			If Not DBNull.Value.Equals(rs("fileOutput").Value) Then
				List2.Items.Add(rs("fileOutput").Value)
			Else
				' An empty placeholder for a null output keeps List2 aligned with List1.
				List2.Items.Add("")
			End If
			rs.MoveNext()
		End While
		rs.Close()
		If List1.Items.Count > 0 Then
			' Setting the index raises List1_SelectedIndexChanged, which syncs List2/List3. The
			' call below also covers an empty result, where no event fires.
			List1.SelectedIndex = 0
		End If
        batnuttuongung()
	End Sub

	''' <summary>
	''' Refills Combo2 with this candidate's made values, then shows holot, ten, ngaysinh and
	''' noisinh, blanking a field that is null or every field when no thisinh row matches.
	''' </summary>
	Private Sub hienthithisinh()
		Dim rs As New ADODB.Recordset
		Dim sbd As String
		rs.Open("select distinct made from bailam where sbd = '" & Replace(Combo1.Text, "'", "''") & "'", cn)
		Combo2.Items.Clear()
		Do While Not rs.EOF
			Combo2.Items.Add(rs("made").Value)
			rs.MoveNext()
		Loop
		rs.Close()
		If Combo2.Items.Count > 0 Then
			' Selecting the first made raises Combo2_SelectedIndexChanged, which reloads the file
			' lists.
			Combo2.SelectedIndex = 0
		End If
		sbd = Trim(Combo1.Text)
		rs.Open("select * from thisinh where sbd= '" & Replace(sbd, "'", "''") & "'")
		If Not rs.EOF Then
			If Not DBNull.Value.Equals(rs("holot").Value) Then
				TextBox2.Text = rs("holot").Value
			Else
				TextBox2.Text = ""
			End If
			If Not DBNull.Value.Equals(rs("ten").Value) Then
				Text1.Text = rs("ten").Value
			Else
				Text1.Text = ""
			End If
			If Not DBNull.Value.Equals(rs("ngaysinh").Value) Then
				' Appending "" turns the date value into its text form.
				TextBox3.Text = rs("ngaysinh").Value & ""
			Else
				TextBox3.Text = ""
			End If
			If Not DBNull.Value.Equals(rs("noisinh").Value) Then
				TextBox4.Text = rs("noisinh").Value
			Else
				TextBox4.Text = ""
			End If
		Else
			TextBox2.Text = ""
			TextBox3.Text = ""
			TextBox4.Text = ""
			TextBox1.Text = ""
			Text1.Text = ""
		End If
		rs.Close()
	End Sub

	''' <summary>
	''' Typed text goes through the selection handler, so each keystroke reruns both lookups.
	''' </summary>
	Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
		Combo1_SelectedIndexChanged(Combo1, New System.EventArgs())
	End Sub

	''' <summary>
	''' hienthithisinh runs first so Combo2 already holds a made for the new sbd when
	''' laybaivoiSBD_MADE reads it.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		hienthithisinh()
		laybaivoiSBD_MADE()
	End Sub

	Private Sub Combo1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			' Enter moves on to the exam-code box.
			Case System.Windows.Forms.Keys.Return
				Combo2.Focus()
		End Select
	End Sub

	Private Sub Combo2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.TextChanged
		laybaivoiSBD_MADE()
	End Sub

	Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
		laybaivoiSBD_MADE()
	End Sub

	Private Sub Combo2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				' Enter jumps to the refresh button when it is enabled, otherwise to
				' CommandButton2, which closes the form.
				If (CommandButton1.Enabled) Then
					CommandButton1.Focus()
				Else
					CommandButton2.Focus()
				End If
		End Select
	End Sub

    ''' <summary>
    ''' Refreshes the results, then opens the output file if it exists. A JPG goes into pb1, whose
    ''' LoadCompleted handler sizes it and enables zooming. Any other type goes to ShellEx with the
    ''' "open" verb.
    ''' </summary>
    Public Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim s As String
        Dim st As String
        show_answer()
        st = List2.Text
        If DiskUtil_Module.checkFile(st) Then
            s = Strings.Left(IO.Path.GetExtension(st), 4).ToUpper
            If s = ".JPG" Then
                pb1.ImageLocation = List2.Text
            Else
                ShellEx(List2.Text, EShellShowConstants.SW_SHOWDEFAULT, "", "", "open", Handle.ToInt32)
            End If
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim st As String
        Dim s As String
        st = List1.Text
        ' Command2 is only enabled after batnuttuongung found a JPG extension, so the last dot has
        ' at least three characters after it.
        s = st.Substring(st.LastIndexOf("."), 4).ToUpper
        If s = ".JPG" Then
            OpenPaint(st)
        Else
            ShellEx(st, EShellShowConstants.SW_SHOWDEFAULT, "", "", "open", Handle.ToInt32)
        End If
    End Sub

	''' <summary>
	''' After a Yes, deletes the chitietbailam rows for the selected mafile and sets that file's
	''' bailam status to '0' with a log note. The file then no longer passes the trangthai&gt;0
	''' filter that fills Combo1 on load.
	''' </summary>
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Dim SBD, MADE As String
		SBD = Trim(Combo1.Text)
		MADE = Trim(Combo2.Text)
		If SBD <> "" And MADE <> "" Then
			Dim response As Microsoft.VisualBasic.MsgBoxResult
			Dim ss As String
			response = MsgBox("Bạn muốn xóa bài thi trong file = " & List1.Text, MsgBoxStyle.YesNo, "Confirm")
			If response = MsgBoxResult.Yes Then
				cn.Execute("delete from chitietbailam where mafile =" & List3.Text)
				ss = "Update bailam set trangthai = '0', nhatky='Yeu cau cham lai, ket qua da xoa' where filename = '" & Replace(List1.Text, "'", "''") & "'"
				cn.Execute(ss)
				Close()
			End If
		End If
	End Sub

	Private Sub CommandButton2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandButton2.Click
		Close()
	End Sub

	''' <summary>
	''' First warns if the file appears in bailamkhongdapan. Text2 then shows correct/total, such as
	''' "7/10", with a null side shown as 0. TextBox1 shows diem rounded to two places, so 6.6667
	''' gives 6.67. Finally it fills the grid with one row per question.
	''' </summary>
	Private Sub show_answer()
		Dim rs As New ADODB.Recordset
        Dim s, st As String
		Dim file_name As String
		Cursor.Current = Cursors.WaitCursor
		TextBox1.Text = ""
		Text2.Text = ""
		file_name = Trim(List1.Text)
		'kiem tra xem da co dap an hay chua
		st = "SELECT * FROM bailamkhongdapan where filename = '" & Replace(file_name, "'", "''") & "'"
		rs.Open(st, cn)
		If Not rs.EOF Then
			MsgBox("Chưa có đáp án hoặc chưa có chi tiết bài làm")
		End If
		rs.Close()
		' A blank name skips all loading and leaves the boxes cleared above.
		If file_name <> "" Then
			Dim rsKetQuaTongHop As New ADODB.Recordset
			st = "select filename, socaudung,socau,diem from ketquatonghop where filename = '" & Replace(file_name, "'", "''") & "'"
			rsKetQuaTongHop.Open(st, cn)
			If Not rsKetQuaTongHop.EOF Then
                If Not DBNull.Value.Equals(rsKetQuaTongHop("socaudung").Value) Then
                    Text2.Text = rsKetQuaTongHop("socaudung").Value
                Else
                    Text2.Text = "0"
                End If

                If Not DBNull.Value.Equals(rsKetQuaTongHop("socau").Value) Then
					Text2.Text = Text2.Text & "/" & rsKetQuaTongHop("socau").Value
                Else
                    Text2.Text = Text2.Text & "/0"
                End If

                If Not DBNull.Value.Equals(rsKetQuaTongHop("diem").Value) Then
					TextBox1.Text = Math.Round(rsKetQuaTongHop("diem").Value, 2)
                Else
                    TextBox1.Text = "0"
                End If
            End If
			rsKetQuaTongHop.Close()
			'	cau sql duoc sua dap an
            s = "SELECT sttcau, phuongan, dapan FROM xemchitietbailam where filename= '" & Replace(file_name, "'", "''") & "'"
            ' The recordset is reused after Close. Fill copies the ADO rows into a DataSet table
            ' named "Chitietbailam".
            rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenKeyset)
			Dim ds As System.Data.DataSet
			Dim da As System.Data.OleDb.OleDbDataAdapter
			ds = New System.Data.DataSet(file_name)
			da = New System.Data.OleDb.OleDbDataAdapter
			da.Fill(ds, rs, "Chitietbailam")
			rs.Close()
			DataGridView1.DataSource = ds.Tables("Chitietbailam")
			' Column indexes follow the select order: sttcau, phuongan, dapan.
			DataGridView1.Columns(0).HeaderText = "Câu"
			DataGridView1.Columns(1).HeaderText = "TL"
			DataGridView1.Columns(2).HeaderText = "Đ.Án"
			DataGridView1.Columns(0).Width = 40
			DataGridView1.Columns(1).Width = 40
			DataGridView1.Columns(2).Width = 40
			' The answer-key column shows only when CheckBox1 is checked. Its values are still
			' read by the loop below.
			DataGridView1.Columns(2).Visible = CheckBox1.CheckState = CheckState.Checked
            Dim row As DataGridViewRow
            Dim traloi As String
            Dim dapan As String
            For Each row In DataGridView1.Rows
                traloi = Trim(row.Cells(1).Value.ToString)
                dapan = Trim(row.Cells(2).Value.ToString)
                ' The comparison uses trimmed text, so "A " matches "A", and those rows turn red.
                If traloi = dapan Then
					row.DefaultCellStyle.ForeColor = Color.Red
				End If
			Next
		End If
		Cursor.Current = Cursors.Default
	End Sub

	''' <summary>
	''' Keeps List2 and List3 on the same row as List1 before the buttons are re-evaluated.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		List2.SelectedIndex = List1.SelectedIndex
		List3.SelectedIndex = List1.SelectedIndex
		batnuttuongung()
	End Sub

	Private Sub xemBlam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        My.Forms.Main.check_thongtindapan()
        Combo1.Items.Clear()
        Combo2.Items.Clear()
        Combo1.Text = ""
        Combo2.Text = ""
        Text1.Text = ""
        Text2.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
		Panel1.AutoScroll = True
		pb1.SizeMode = PictureBoxSizeMode.Zoom
		' Zoom buttons stay off until pb1_LoadCompleted reports a loaded image.
		Button1.Enabled = False
		Button2.Enabled = False
		Cursor.Current = Cursors.WaitCursor
        rs.Open("select distinct sbd from bailam where val(trangthai)>0 order by sbd", cn)
        Do While Not rs.EOF
            If Not DBNull.Value.Equals(rs("sbd").Value) Then
                Combo1.Items.Add(rs("sbd").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
		Cursor.Current = Cursors.Default
		' Selecting the first sbd starts the Combo1 cascade. The calls below then load the lists
		' and results for whatever is selected.
		If Combo1.Items.Count > 0 Then
			Combo1.SelectedIndex = 0
		End If
		laybaivoiSBD_MADE()
        show_answer()
	End Sub

    ''' <summary>
    ''' Refreshes the results and returns focus to Combo1 for the next candidate.
    ''' </summary>
    Private Sub CommandButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandButton1.Click
        show_answer()
        Combo1.Focus()
    End Sub

    Private Sub pb1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles pb1.LoadCompleted
		' Opens at half size, so a 2000x1500 image gives a 1000x750 box, drawn in Zoom mode to
		' keep its proportions.
		pb1.Width = CInt(pb1.Image.Width * 0.5)
		pb1.Height = CInt(pb1.Image.Height * 0.5)
        Button1.Enabled = True
        Button2.Enabled = True
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' Each click scales by 1.2, and Button2 scales by 0.8. The two are not inverses: 1000
		' becomes 1200, then 960.
		pb1.Width = CInt(pb1.Width * 1.2)
		pb1.Height = CInt(pb1.Height * 1.2)
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		pb1.Width = CInt(pb1.Width * 0.8)
		pb1.Height = CInt(pb1.Height * 0.8)
	End Sub

End Class

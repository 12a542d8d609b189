Option Strict Off
Option Explicit On
Friend Class xemdapan
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Loads every answer-key file, ordered by exam code then file name, into three parallel lists.
	''' Selecting the first raises List1_SelectedIndexChanged, which shows that key's rows and
	''' image.
	''' </summary>
	Private Sub xemdapan_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As New ADODB.Recordset
		List1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		rs.Open("select filename, made, fileoutput from thongtindapan order by made, filename", cn)
		Do While Not rs.EOF
			' The three lists are filled together and indexed together by List1.SelectedIndex;
			' List3 (hidden) holds the output image of the key.
			List1.Items.Add(rs.Fields("filename").Value)
			' A null code or output path becomes empty text, so that row still adds one item to
			' each list and the indexes stay aligned.
			List2.Items.Add(rs.Fields("made").Value & "")
			List3.Items.Add(rs.Fields("fileoutput").Value & "")
			rs.MoveNext()
		Loop
		rs.Close()
		System.Windows.Forms.Cursor.Current = Cursors.Default
		If List1.Items.Count > 0 Then
			List1.SelectedIndex = 0
		End If
	End Sub

	''' <summary>
	''' The hidden lists must be moved before show_dapan runs, because it reads List3.Text for the
	''' image path.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		List2.SelectedIndex = List1.SelectedIndex
		List3.SelectedIndex = List1.SelectedIndex
		show_dapan()
	End Sub

	''' <summary>
	''' Choosing an exam code moves List1 to the same row, and List1's handler then loads that key.
	''' </summary>
	Private Sub List2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.SelectedIndexChanged
		List1.SelectedIndex = List2.SelectedIndex
	End Sub

	''' <summary>
	''' Reloads the grid with the question, answer and score rows of the key file named in List1,
	''' then shows its output image. The parameter size is at least 1 even when the name is empty.
	''' </summary>
	Private Sub show_dapan()
		Dim cmd As New ADODB.Command
		Dim rs As New ADODB.Recordset
		Dim ds As System.Data.DataSet
		Dim da As System.Data.OleDb.OleDbDataAdapter
		Dim st As String
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		cmd.ActiveConnection = cn
		cmd.CommandText = "SELECT sttcau, phuongan, sodiem FROM chitietdapan where filename = ? order by sttcau"
		cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(List1.Text)), List1.Text))
		rs.Open(cmd)
		ds = New System.Data.DataSet("Đáp án")
		da = New System.Data.OleDb.OleDbDataAdapter
		' The column order sttcau, phuongan, sodiem fixes the indexes 0, 1 and 2 used below.
		da.Fill(ds, rs, "Chitietdapan")
		rs.Close()
		' A fresh DataSet is bound on each call, so the grid never holds rows of the previously
		' chosen key.
		DataGridView1.DataSource = ds.Tables("Chitietdapan")
		DataGridView1.Columns(0).HeaderText = "Câu"
		DataGridView1.Columns(1).HeaderText = "Đ.Án"
		DataGridView1.Columns(2).HeaderText = "Điểm"
		DataGridView1.Columns(0).Width = 40
		DataGridView1.Columns(1).Width = 50
		DataGridView1.Columns(2).Width = 50
		' The key's output image, as the analyzer stored it; nothing is shown when it is missing.
		pb1.Image = Nothing
		st = List3.Text
		' The image is loaded from the path only when DiskUtil_Module.checkFile accepts it.
		If DiskUtil_Module.checkFile(st) Then
			pb1.ImageLocation = st
		End If
		System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Close()
	End Sub
End Class

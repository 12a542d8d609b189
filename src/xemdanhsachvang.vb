Option Strict Off
Option Explicit On
''' <summary>
''' Shows the candidates of a unit who have no marked sheet of a subject and passes them on to
''' indsvang for printing. List1 and List3 show the unit and subject names; hidden List2 and
''' List4 hold their codes at the same index.
''' </summary>
Friend Class xemdanhsachvang
	Inherits System.Windows.Forms.Form
	' {0} is the unit code and {1} the subject code: ? marks when shown here, the values written
	' in for indsvang, whose report form runs the text as it is.
	Private Const dsvang As String = "select sbd, holot, ten, ngaysinh, lop, phong from thisinh where madv = {0} and not exists (select sbd from ketquatonghop where ketquatonghop.sbd = thisinh.sbd and ketquatonghop.mamon = {1}) order by sbd"

	Private Sub xemdanhsachvang_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As New ADODB.Recordset
		List1.Items.Clear()
		List2.Items.Clear()
		rs.Open("select madv, tendv from donvi order by madv", cn)
		Do While Not rs.EOF
			List1.Items.Add(rs.Fields("tendv").Value & "")
			List2.Items.Add(rs.Fields("madv").Value)
			rs.MoveNext()
		Loop
		rs.Close()
		List3.Items.Clear()
		List4.Items.Clear()
		rs.Open("select mamon, tenmon from mon order by mamon", cn)
		Do While Not rs.EOF
			List3.Items.Add(rs.Fields("tenmon").Value & "")
			List4.Items.Add(rs.Fields("mamon").Value)
			rs.MoveNext()
		Loop
		rs.Close()
		If List1.Items.Count > 0 Then List1.SelectedIndex = 0
		If List3.Items.Count > 0 Then List3.SelectedIndex = 0
	End Sub

	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		List2.SelectedIndex = List1.SelectedIndex
	End Sub

	Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
		List4.SelectedIndex = List3.SelectedIndex
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim cmd As New ADODB.Command
		Dim ds As New DataSet("Thí sinh vắng thi")
		Dim da As New System.Data.OleDb.OleDbDataAdapter
		cmd.ActiveConnection = cn
		cmd.CommandText = String.Format(dsvang, "?", "?")
		cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(List2.Text)), List2.Text))
		cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, Val(List4.Text)))
		da.Fill(ds, cmd.Execute(), "dsvang")
		DataGridView1.DataSource = ds.Tables("dsvang")
		' Headers follow the select order of dsvang.
		Dim tieude() As String = {"SBD", "Họ lót", "Tên", "Ngày sinh", "Lớp", "Phòng"}
		For i As Integer = 0 To tieude.Length - 1
			DataGridView1.Columns(i).HeaderText = tieude(i)
		Next
		Label3.Text = String.Format("Có {0} thí sinh vắng thi", DataGridView1.Rows.Count)
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		indsvang.List1.Items.Clear()
		indsvang.List1.Items.Add(List1.Text)
		indsvang.List1.SelectedIndex = 0
		indsvang.Text4.Text = List3.Text
		indsvang.noidung_qs = String.Format(dsvang, "'" & Replace(List2.Text, "'", "''") & "'", Val(List4.Text))
		indsvang.Show()
	End Sub

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
''' <summary>
''' Picks the unit and room of the hand-in signature list and opens RptInkinop, which reads
''' noidung_qs, List2 (room) and Text2 to Text4 from this form. List1 shows the unit names and
''' hidden List3 their codes at the same index.
''' </summary>
Friend Class para_inDsKinop
	Inherits System.Windows.Forms.Form
	Public noidung_qs As String

	Private Sub para_inDsKinop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As New ADODB.Recordset
		List1.Items.Clear()
		List3.Items.Clear()
		rs.Open("select madv, tendv from donvi order by madv", cn)
		Do While Not rs.EOF
			List1.Items.Add(rs.Fields("tendv").Value & "")
			List3.Items.Add(rs.Fields("madv").Value)
			rs.MoveNext()
		Loop
		rs.Close()
		' Raises List1_SelectedIndexChanged, which fills the rooms of the first unit.
		If List1.Items.Count > 0 Then List1.SelectedIndex = 0
	End Sub

	' The rooms of the chosen unit; its name becomes the unit caption.
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		Dim cmd As New ADODB.Command
		Dim rs As ADODB.Recordset
		List3.SelectedIndex = List1.SelectedIndex
		Text4.Text = List1.Text
		List2.Items.Clear()
		cmd.ActiveConnection = cn
		cmd.CommandText = "select distinct phong from thisinh where madv = ? and phong is not null order by phong"
		cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(List3.Text)), List3.Text))
		rs = cmd.Execute()
		Do While Not rs.EOF
			List2.Items.Add(rs.Fields("phong").Value)
			rs.MoveNext()
		Loop
		rs.Close()
		If List2.Items.Count > 0 Then List2.SelectedIndex = 0
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' The report form runs this text as it is, so the unit code's quotes are doubled.
		noidung_qs = "select sbd, holot, ten, ngaysinh, lop, phong from thisinh where madv = '" & Replace(List3.Text, "'", "''") & "' and phong = " & Val(List2.Text) & " order by sbd"
		RptInkinop.Show()
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

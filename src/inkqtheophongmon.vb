Option Strict Off
Option Explicit On
''' <summary>
''' Asks for the captions, subject, unit and room of the results to print by room. The report
''' form RptInkqtheophongmon reads Text1-Text4, List1 (the digits, as given), the hidden code
''' lists List2 (subject, "NULL" = sheets without subject) and List5 (unit, "" = no unit), and
''' List3 (a room number, "Tất cả các phòng" or "Không số") from this form.
''' </summary>
Friend Class inkqtheophongmon
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        RptInkqtheophongmon.Show()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub inkqtheophongmon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        List6.Items.Clear()
        List1.Items.Add("1")
        List1.Items.Add("2")
        rs.Open("select * from mon order by mamon", cn)
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields("tenmon").Value) Then
                List4.Items.Add(rs.Fields("tenmon").Value)
                List2.Items.Add(rs.Fields("mamon").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        List4.Items.Add("Bài không có môn")
        List2.Items.Add("NULL")
        ' Candidates with no unit are listed with the code "", which the report matches with
        ' isnull(madv).
        rs.Open("select * from bailamcuadv order by madv", cn)
        Do While Not rs.EOF
            If IsDBNull(rs.Fields("tendonvi").Value) Then
                List6.Items.Add("Không có đơn vị")
            Else
                List6.Items.Add(rs.Fields("tendonvi").Value)
            End If
            If IsDBNull(rs.Fields("madv").Value) Then
                List5.Items.Add("")
            Else
                List5.Items.Add(rs.Fields("madv").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        List3.Items.Add("Tất cả các phòng")
        List3.Items.Add("Không số")
        rs.Open("select distinct phong from thisinh where phong is not null order by phong", cn)
        Do While Not rs.EOF
            List3.Items.Add(CStr(rs.Fields("phong").Value))
            rs.MoveNext()
        Loop
        rs.Close()
        ' Raises the SelectedIndexChanged handlers, so the code lists follow.
        List1.SelectedIndex = List1.Items.Count - 1
        List3.SelectedIndex = 0
        List4.SelectedIndex = 0
        If List6.Items.Count > 0 Then List6.SelectedIndex = 0
    End Sub

    Private Sub List4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List4.SelectedIndexChanged
        List2.SelectedIndex = List4.SelectedIndex
    End Sub

    Private Sub List6_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List6.SelectedIndexChanged
        List5.SelectedIndex = List6.SelectedIndex
    End Sub
End Class

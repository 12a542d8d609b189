Option Strict Off
Option Explicit On
''' <summary>
''' Asks for the captions and the subject and unit of the results to print. The report forms
''' RptInKetquatheoSbd and Rpt_InketquatheoLop read Text1-Text4 and the hidden code lists List4
''' (subject, "" = all subjects) and List3 (unit, "TC" = all units, "" = no unit) from this form,
''' so it stays open while they load.
''' </summary>
Friend Class inkqtheoSbd
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        RptInKetquatheoSbd.Show()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Rpt_InketquatheoLop.Show()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Me.Close()
    End Sub

    Private Sub inkqtheoSbd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List4.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        ' Index 0 is the all-subjects entry, paired with an empty code.
        List1.Items.Add("Tất cả các môn")
        List4.Items.Add("")
        rs.Open("select * from mon order by mamon", cn)
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields("tenmon").Value) Then
                List1.Items.Add(rs.Fields("tenmon").Value)
                List4.Items.Add(rs.Fields("mamon").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        ' Candidates with no unit (or a unit not in donvi) are listed under one name; their code
        ' stays as stored, "" when there is none.
        rs.Open("select * from bailamcuadv order by madv", cn)
        Do While Not rs.EOF
            If IsDBNull(rs.Fields("tendonvi").Value) Then
                List2.Items.Add("Không có đơn vị")
            Else
                List2.Items.Add(rs.Fields("tendonvi").Value)
            End If
            If IsDBNull(rs.Fields("madv").Value) Then
                List3.Items.Add("")
            Else
                List3.Items.Add(rs.Fields("madv").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        List2.Items.Add("Tất cả các đơn vị")
        List3.Items.Add("TC")
        ' Raises the SelectedIndexChanged handlers, so the code lists follow.
        List1.SelectedIndex = 0
        List2.SelectedIndex = List2.Items.Count - 1
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        List4.SelectedIndex = List1.SelectedIndex
    End Sub

    Private Sub List2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.SelectedIndexChanged
        List3.SelectedIndex = List2.SelectedIndex
    End Sub
End Class

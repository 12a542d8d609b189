Option Strict Off
Option Explicit On
''' <summary>
''' Picks the unit for the candidates-per-subject (TK = "MON") or candidates-per-exam-code (TK = "DE")
''' report. Hidden List2 holds the code for the name at the same index of List1: "TC" for all units,
''' "" for candidates with no unit. RptInsotsMon and RptInsotsMade read both lists.
''' </summary>
Friend Class Para_ChonDvThongke
    Inherits System.Windows.Forms.Form
    Public TK As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If TK = "DE" Then
            RptInsotsMade.Show()
        Else
            RptInsotsMon.Show()
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        List2.SelectedIndex = List1.SelectedIndex
    End Sub

    Private Sub Para_ChonDvThongke_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rd As New ADODB.Recordset
        If TK = "DE" Then
            Label1.Text = "Số thí sinh theo đề thi"
        Else
            Label1.Text = "Số thí sinh theo môn"
        End If
        List1.Items.Clear()
        List2.Items.Clear()
        rd.Open("select * from bailamcuadv order by madv", cn)
        Do While Not rd.EOF
            ' A unit without a name shows its code; candidates without a unit get the empty code.
            If IsDBNull(rd.Fields("madv").Value) Then
                List1.Items.Add("Không thuộc đơn vị nào")
                List2.Items.Add("")
            Else
                If IsDBNull(rd.Fields("tendonvi").Value) Then
                    List1.Items.Add(rd.Fields("madv").Value)
                Else
                    List1.Items.Add(rd.Fields("tendonvi").Value)
                End If
                List2.Items.Add(rd.Fields("madv").Value)
            End If
            rd.MoveNext()
        Loop
        rd.Close()
        List1.Items.Add("Tất cả các đơn vị")
        List2.Items.Add("TC")
        List1.SelectedIndex = 0
    End Sub
End Class

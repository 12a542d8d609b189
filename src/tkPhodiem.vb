' Fills paired list boxes from the shared connection `cn` so that each visible name has a hidden
' code at the same index. On load, units from `bailamcuadv` go into List3 (names) and List4
' (`madv` codes). Choosing a unit reloads List1 and List2 with subject names and `mamon` codes
' from `mon`. Enter moves focus from List3 to List1 to Command1, and the buttons open two report
' forms or close the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class tkPhodiem
	Inherits System.Windows.Forms.Form
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        RptTkPhodiem.Show()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Rpt_TK_tonghop.Show()
	End Sub
	
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		' List2 holds the `mamon` codes at the same indexes as the names in List1, so this makes
		' the selected code match the selected name.
		List2.SelectedIndex = List1.SelectedIndex
	End Sub
	
    Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
        Dim rd As New ADODB.Recordset
        List4.SelectedIndex = List3.SelectedIndex
        List1.Items.Clear()
        List2.Items.Clear()
        ' The wait cursor stays on while the query runs and is reset to the default after the
        ' recordset closes.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Index 0 is the catch-all entry, and its code in List2 is an empty string.
        List1.Items.Add("[cho mọi môn]")
        List2.Items.Add("")
        rd.Open("select * from mon order by mamon", cn)
        Do While Not rd.EOF
            ' A row whose `tenmon` is null goes into neither list, which keeps the two lists
            ' aligned.
            If Not IsDBNull(rd.Fields("tenmon").Value) Then
                If Not IsDBNull(rd.Fields("mamon").Value) Then
                    List1.Items.Add(rd.Fields("tenmon").Value)
                    List2.Items.Add(rd.Fields("mamon").Value)
                Else
                    ' The form is hidden, but the loop keeps reading, so later valid rows are
                    ' still added.
                    MsgBox("Mã môn không đúng", MsgBoxStyle.Critical, "Input Error")
                    Me.Hide()
                End If

            End If
            rd.MoveNext()
        Loop
        ' Setting the index to 0 raises List1_SelectedIndexChanged, which also puts List2 on index
        ' 0.
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
        rd.Close()

        System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub

    Private Sub List3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles List3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Return Then
            List1.Focus()
        End If
    End Sub

    Private Sub List1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles List1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Return Then
            Command1.Focus()
        End If
    End Sub
    Private Sub tkPhodiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String
        Dim rd As New ADODB.Recordset
        s = "select * from bailamcuadv order by madv"
        List3.Items.Clear()
        List4.Items.Clear()

        rd.Open(s, cn)
        Do While Not rd.EOF
            ' Rows with a null `tendonvi` are skipped entirely, and a null `madv` still gets an
            ' empty entry, so List3 and List4 keep the same count.
            If Not IsDBNull(rd.Fields("tendonvi").Value) Then
                If Not IsDBNull(rd.Fields("tendonvi").Value) Then
                    List3.Items.Add(rd.Fields("tendonvi").Value)
                Else
                    List3.Items.Add("Không có đơn vị này")
                End If
                If Not IsDBNull(rd.Fields("madv").Value) Then
                    List4.Items.Add(rd.Fields("madv").Value)
                Else
                    List4.Items.Add("")
                End If

            End If
            rd.MoveNext()
        Loop
        rd.Close()
        ' The catch-all unit is added after the data, so it is always last, and its List4 code is
        ' the literal text "NULL".
        List3.Items.Add("Tất cả các đơn vị")
        List4.Items.Add("NULL")
        ' There is always at least one entry, so this runs every time, and it raises
        ' List3_SelectedIndexChanged, which loads the subjects for the first unit.
        If List3.Items.Count > 0 Then List3.SelectedIndex = 0
    End Sub
End Class

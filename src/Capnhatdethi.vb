Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the exam codes in dethi, where each numeric made is tied to one subject from mon, and
''' reloads its lists after every change.
''' </summary>
Friend Class Capnhatdethi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a parameterised statement on the shared connection cn and returns its recordset.
    ''' Parameters are positional, so the order of the values must match the order of the ? marks.
    ''' </summary>
    Private Function openCmd(ByVal sql As String, ByVal ParamArray values() As Integer) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        For Each v As Integer In values
            ' Each value binds to the next ? in order; made and mamon are numbers.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, v))
        Next
        ' For a select, the caller gets an open recordset and must close it. For insert, update
        ' and delete, the callers ignore the result.
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Refills List1 (made) and List2 (mamon) together, so one index always names one paper.
    ''' Appending "" turns a Null mamon into an empty string, so a paper without a subject still
    ''' keeps its slot.
    ''' </summary>
    Private Sub showdethi()
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("select * from dethi order by made", cn)
        Do While Not rs.EOF
            List1.Items.Add(rs.Fields("made").Value & "")
            List2.Items.Add(rs.Fields("mamon").Value & "")
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    ''' <summary>
    ''' Subjects are loaded before showdethi so that List4 is ready when List1's handler looks up a
    ''' paper's subject there.
    ''' </summary>
    Private Sub Capnhatdethi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        List3.Items.Clear()
        List4.Items.Clear()
        rs.Open("select * from mon order by mamon", cn)
        Do While Not rs.EOF
            List3.Items.Add(rs.Fields("tenmon").Value & "")
            List4.Items.Add(rs.Fields("mamon").Value & "")
            rs.MoveNext()
        Loop
        rs.Close()
        showdethi()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' List2 is hidden and holds the paper's mamon; List3 then shows its subject.
        List2.SelectedIndex = List1.SelectedIndex
        Text1.Text = List1.Text
        ' IndexOf gives -1 when the paper's mamon is not among the subjects, for example when it
        ' is empty. That clears List3's selection, and its handler then clears List4.
        List3.SelectedIndex = List4.Items.IndexOf(List2.Text)
    End Sub

    Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
        ' List4 is hidden and holds mamon at the same index as tenmon in List3.
        List4.SelectedIndex = List3.SelectedIndex
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rs As ADODB.Recordset
        Dim made As String
        Dim newrecord As Boolean
        made = Trim(Text1.Text)
        ' Like "*[!0-9]*" matches any string holding a non-digit, so "12a" and "-5" are rejected.
        ' The empty string has to be tested on its own because it holds no non-digit.
        If made = "" Or made Like "*[!0-9]*" Then
            MsgBox("Mã đề phải là số", MsgBoxStyle.Exclamation, "Input Error")
            Text1.Focus()
            Exit Sub
        End If
        ' List4's selection follows List3 through its handler, so this checks that a subject was
        ' picked.
        If List4.SelectedIndex < 0 Then
            MsgBox("Hãy chọn môn thi của đề", MsgBoxStyle.Exclamation, "Input Error")
            Exit Sub
        End If
        rs = openCmd("select made from dethi where made = ?", CInt(made))
        ' Only whether made already exists matters, so the recordset is closed at once.
        newrecord = rs.EOF
        rs.Close()
        If newrecord Then
            openCmd("insert into dethi(made, mamon) values(?, ?)", CInt(made), CInt(List4.Text))
        ElseIf MsgBox("Cập nhật lại cho đề thi này?", MsgBoxStyle.YesNo, "Update Confirm") = MsgBoxResult.Yes Then
            openCmd("update dethi set mamon = ? where made = ?", CInt(List4.Text), CInt(made))
        End If
        ' The lists are reloaded after an insert, an update or a No answer alike, which also
        ' clears the selection.
        showdethi()
        Text1.Focus()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Val reads only the leading digits, so "12a" deletes paper 12 and empty text gives 0. No
        ' confirmation is asked before deleting.
        openCmd("delete from dethi where made = ?", CInt(Val(Text1.Text)))
        Text1.Text = ""
        showdethi()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Me.Close()
    End Sub
End Class

Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the subject table mon, with a numeric mamon and a text tenmon, using insert-or-update
''' and delete on the chosen code.
''' </summary>
Friend Class Capnhatmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds each value by its runtime type: Integer values become adInteger and everything else
    ''' becomes a Unicode string.
    ''' </summary>
    Private Function openCmd(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        For Each v As Object In values
            ' Each value binds to the next ? in order: mamon as a number, tenmon as text.
            If TypeOf v Is Integer Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, v))
            Else
                ' Len of an empty name is 0, and Math.Max raises the size to 1 so that "" can
                ' still be bound.
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
            End If
        Next
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Refills the paired lists so that List1 and List2 stay aligned by index.
    ''' </summary>
    Private Sub showmon()
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("select * from mon order by mamon", cn)
        Do While Not rs.EOF
            List1.Items.Add(rs.Fields("tenmon").Value & "")
            List2.Items.Add(rs.Fields("mamon").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Capnhatmon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        showmon()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' List2 is hidden and holds mamon at the same index as tenmon in List1.
        List2.SelectedIndex = List1.SelectedIndex
        ' The code goes to Text1 and the name to Text2, so saving again updates the name of the
        ' picked subject.
        Text1.Text = List2.Text
        Text2.Text = List1.Text
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rs As ADODB.Recordset
        Dim ma, tenmon As String
        Dim newrecord As Boolean
        ma = Trim(Text1.Text)
        tenmon = Trim(Text2.Text)
        If ma = "" Or ma Like "*[!0-9]*" Then
            MsgBox("Mã môn phải là số", MsgBoxStyle.Exclamation, "Input Error")
            Text1.Focus()
            Exit Sub
        End If
        ' Whether mamon exists decides between insert and update. Only EOF is needed, so the
        ' recordset is closed right away.
        rs = openCmd("select mamon from mon where mamon = ?", CInt(ma))
        newrecord = rs.EOF
        rs.Close()
        If newrecord Then
            ' tenmon is a String, so openCmd binds it as text. An empty name is stored as "".
            openCmd("insert into mon(mamon, tenmon) values(?, ?)", CInt(ma), tenmon)
        ElseIf MsgBox("Cập nhật lại cho môn thi này?", MsgBoxStyle.YesNo, "Update Confirm") = MsgBoxResult.Yes Then
            ' The values are passed name first, then code, to match the order of the ? marks in
            ' this update.
            openCmd("update mon set tenmon = ? where mamon = ?", tenmon, CInt(ma))
        End If
        showmon()
        Text1.Focus()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim ma As String = Trim(Text1.Text)
        ' Val turns "" into 0 and "7x" into 7. The delete runs without asking for confirmation.
        openCmd("delete from mon where mamon = ?", CInt(Val(ma)))
        Text1.Text = ""
        Text2.Text = ""
        showmon()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Me.Close()
    End Sub
End Class

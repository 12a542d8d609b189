Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the units in donvi, with a text code madv and a name tendv. A delete is refused while
''' any candidate in thisinh has that code.
''' </summary>
Friend Class capnhatdv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value, including madv, binds as a Unicode string of at least size 1, so a code such as
    ''' "01" keeps its leading zero.
    ''' </summary>
    Private Function openCmd(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        For Each v As String In values
            ' Each value binds to the next ? in order; size at least 1, as in CapnhatTs.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
        Next
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Refills both lists together so that the name at an index in List1 and the code at the same
    ''' index in List2 belong to one unit.
    ''' </summary>
    Private Sub showdonvi()
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("SELECT * FROM donvi order by madv", cn)
        Do While Not rs.EOF
            ' Appending "" turns a Null name into empty text, so the unit still keeps its row.
            List1.Items.Add(rs.Fields("tendv").Value & "")
            List2.Items.Add(rs.Fields("madv").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub capnhatdv_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        showdonvi()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' List2 is hidden and holds madv at the same index as tendv in List1.
        List2.SelectedIndex = List1.SelectedIndex
        ' The code goes to Text1 and the name to Text2, so saving again updates the picked unit's
        ' name.
        Text1.Text = List2.Text
        Text2.Text = List1.Text
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rs As ADODB.Recordset
        Dim madv, tendv As String
        Dim newrecord As Boolean
        madv = Trim(Text1.Text)
        tendv = Trim(Text2.Text)
        'Mã đơn vị gồm 2 chữ số
        If Not isCodeDv(madv, 2) Then
            MsgBox("Mã đơn vị phải gồm 2 chữ số", MsgBoxStyle.Exclamation, "Input Error")
            Text1.Focus()
            Exit Sub
        End If
        'co roi thi update, chua co thi insert
        rs = openCmd("select madv from donvi where madv = ?", madv)
        ' Only EOF matters here: no row means the code is new.
        newrecord = rs.EOF
        rs.Close()
        If newrecord Then
            ' Parameters are positional, so madv comes before tendv as in the column list.
            openCmd("insert into donvi(madv, tendv) values(?, ?)", madv, tendv)
        ElseIf MsgBox("Cập nhật lại cho đơn vị này?", MsgBoxStyle.YesNo, "Update Confirm") = MsgBoxResult.Yes Then
            ' Here the name comes first and the code second, to match the ? order of the update.
            openCmd("update donvi set tendv = ? where madv = ?", tendv, madv)
        End If
        showdonvi()
        Text1.Focus()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim rs As ADODB.Recordset
        Dim madv As String = Trim(Text1.Text)
        ' A unit stays while any candidate belongs to it.
        rs = openCmd("select masv from thisinh where madv = ?", madv)
        ' EOF means no candidate uses this code, so the unit can be removed.
        If rs.EOF Then
            openCmd("delete from donvi where madv = ?", madv)
            Text1.Text = ""
            Text2.Text = ""
            showdonvi()
        Else
            ' The message shows the trimmed code as it was typed.
            MsgBox("Không thể xóa đơn vị có madv='" & madv & "' vì đang có thí sinh", vbCritical, "Action fail")
        End If
        ' The check recordset stays open through either branch and is closed only here.
        rs.Close()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Opens one shared ADO connection to the Jet database in the application's database folder and
''' offers helpers that query or clear it, along with small input-format checks. noiket must run
''' before the query helpers, because they all use cn. The connection string holds only the file
''' path, which is also used for the existence check, and a missing file ends the program.
''' </summary>
Module Module_Connect
    Public Sub noiket()
        cn = New ADODB.Connection
        cn.Provider = "Microsoft.Jet.OLEDB.4.0"
        cn.ConnectionString = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
        If checkFile(cn.ConnectionString) Then
            cn.Open()
        Else
            MsgBox("Không thể kết nối CSDL " + cn.ConnectionString + _
                    "Hãy cài đặt lại CSDL TRACNGHIEM.MDB vao " + My.Application.Info.DirectoryPath + "\database", MsgBoxStyle.Critical, "Fatal Error")
            End
        End If
    End Sub
    Public cn As New ADODB.Connection
    ''' <summary>
    ''' Returns each distinct made value preceded by a space, or an empty string when the query
    ''' finds no rows.
    ''' </summary>
    Function checkdapan() As String
        Dim rs As New ADODB.Recordset
        rs.Open("select distinct made from bailamkhongdapan", cn)
        checkdapan = ""
        While Not rs.EOF
            checkdapan = checkdapan & " " & rs.Fields("made").Value
            rs.MoveNext()
        End While
        rs.Close()
    End Function
    Public Function checkdethi() As String
        Dim rs As New ADODB.Recordset
        rs.Open("select * from dekhongmon", cn)
        checkdethi = ""
        While Not rs.EOF
            checkdethi = checkdethi & " " & rs.Fields("made").Value
            rs.MoveNext()
        End While
        rs.Close()
    End Function
    Public Function checkCauTraLoiDapAn() As String
        Dim rs As New ADODB.Recordset, s As String
        s = ""
        ' Each code is followed by a space, so a non-empty result ends with a trailing space.
        rs.Open("select made from dapancanduyet where (sotrong>0) or (sonhieu>0) ", cn)
        While Not rs.EOF
            s = s & rs.Fields("made").Value & " "
            rs.MoveNext()
        End While
        rs.Close()
        Return s
    End Function
    Public Sub deleteOldQuiz()
        ' Delete Data
        Dim dr As Integer
        dr = MsgBox("Xóa dữ liệu thi cũ?", MsgBoxStyle.OkCancel, "Confirm")
        ' The four tables are cleared, in the order shown, only after the user confirms with OK.
        If dr = MsgBoxResult.Ok Then
            cn.Execute("delete from chitietbailam")
            cn.Execute("delete from bailam")
            cn.Execute("delete from chitietdapan")
            cn.Execute("delete from thongtindapan")
        End If
    End Sub
    ''' <summary>
    ''' For example, "SV000123" with l=8 passes, because its length is 8 and Val("000123") is 123.
    ''' An all-zero tail fails.
    ''' </summary>
    Public Function isMasvFormat(ByVal textmasv As String, ByVal l As Short) As Boolean
        textmasv = Trim(textmasv)
        isMasvFormat = Len(textmasv) = l And Val(Right(textmasv, 6)) > 0
    End Function
    Public Function isCodeDv(ByVal textdv As String, ByVal l As Short) As Boolean
        ' Pads the numeric value of the input with zeros to l characters and requires that result
        ' to equal the trimmed input. "0042" with l=4 passes, while "42" with l=4 fails because
        ' the input lacks the padding.
        isCodeDv = Right("000000" & Trim(Str(Val(textdv))), l) = Trim(textdv) And Val(textdv) > 0
    End Function
    Public Sub OpenPaint(ByVal tenfile As String)
        On Error GoTo L0
        ' A missing file does nothing and shows no message; only a failure to start mspaint
        ' reaches L0.
        If checkFile(tenfile) Then
            Shell("mspaint.exe """ & tenfile & """", AppWinStyle.MaximizedFocus)
        End If
        Exit Sub
L0:
        MsgBox("Không tìm thấy MSPaint", MsgBoxStyle.Critical, "Action fail")
    End Sub
End Module

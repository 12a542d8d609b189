''' <summary>
''' Maintains examinee records in THISINH for one unit at a time, with the unit picked from List1
''' and its code held at the same index in Combo2. Each List1 selection reloads the grid through
''' showthisinh, and clicking a grid row copies its cells into the six text boxes. capnhat_Click
''' validates those boxes, then inserts or updates by masv and mirrors the change straight into the
''' grid without reloading. xoa_Click deletes the selected row's record unless bailam refers to it.
''' Every handler relies on one column layout: 0 number, 1 masv, 2 holot, 3 ten, 4 ngaysinh, 5
''' noisinh, 6 lop, 7 sbd.
''' </summary>
Friend Class CapnhatTs
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        capnhatdv.Show()
    End Sub

    Private Sub CapnhatTs_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' List1 and Combo2 are filled in the same order in Load, so equal indexes pair a unit name
        ' with its madv. The index must be set before showthisinh, because showthisinh reads
        ' Combo2.Text to choose the unit.
        Combo2.SelectedIndex = List1.SelectedIndex
        showthisinh()
    End Sub

    ''' <summary>
    ''' Binds each value, in order, to the next ? placeholder as a Unicode input parameter, so
    ''' callers must pass values in the order the SQL names them. It returns Execute's recordset,
    ''' which the insert, update and delete callers ignore.
    ''' </summary>
    Private Function openCmd(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        For Each v As String In values
            ' The size is the text length but at least 1, so "Nguyen" gets 6 and an empty string
            ' gets 1 instead of 0.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
        Next
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch for the unit code in Combo2. It clears the boxes, writes the
    ''' header row, then adds one row per examinee sorted by masv, with column 0 as a running number
    ''' from 1.
    ''' </summary>
    Private Sub showthisinh()
        Dim sql, madv As String
        Dim i As Integer
        Dim rs As New ADODB.Recordset
        clearText()
        grd.Clear()
        'dua cac tieu de cot vao luoi
        grd.Row = 0
        grd.Col = 0
        grd.Text = "STT"
        grd.Col = 1
        grd.Text = "MASV"
        grd.Col = 2
        grd.Text = "Họ và chữ lót"
        grd.Col = 3
        grd.Text = "Tên"
        grd.Col = 4
        grd.Text = "Ngày sinh"
        grd.Col = 5
        grd.Text = "Nơi sinh"
        grd.Col = 6
        grd.Text = "Lớp"
        grd.Col = 7
        grd.Text = "SBD"
        i = 0
        'hien thi bang thi sinh theo don vi cua combo2
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        madv = Trim(Combo2.Text)
        sql = "SELECT * FROM THISINH where madv = ? order by masv "
        rs = openCmd(sql, madv)
        Do While Not rs.EOF = True
            i = i + 1
            If grd.Rows = i Then grd.Rows = grd.Rows + 10
            grd.Row = i
            grd.RowHeight(grd.Row) = grd.RowHeight(0)
            'So thu tu
            grd.Col = 0
            grd.Text = i
            'truyen du lieu vao luoi
            grd.Col = 1
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("masv").Value) Then grd.Text = rs.Fields("masv").Value
            grd.Col = 2
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("holot").Value) Then grd.Text = rs.Fields("holot").Value
            grd.Col = 3
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("ten").Value) Then grd.Text = rs.Fields("ten").Value
            grd.Col = 4
            grd.Text = ""
            grd.Text = rs.Fields("ngaysinh").Value & ""
            grd.Col = 5
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("noisinh").Value) Then grd.Text = rs.Fields("noisinh").Value
            grd.Col = 6
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("lop").Value) Then grd.Text = rs.Fields("lop").Value
            grd.Col = 7
            grd.Text = ""
            If Not DBNull.Value.Equals(rs.Fields("sbd").Value) Then grd.Text = rs.Fields("sbd").Value
            rs.MoveNext()
        Loop
        grd.Rows = i + 1
        ' When at least one record was loaded, row 1 is selected and the click handler runs, so
        ' the boxes show the first examinee.
        If grd.Rows > 1 Then
            grd.Row = 1
            grd.Col = 2
            grd_ClickEvent(grd, New System.EventArgs())
        End If
        rs.Close()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets up an 8-column grid whose first two columns (number and masv) and header row stay
    ''' fixed, then loads the unit lists.
    ''' </summary>
    Public Sub CapnhatTs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        grd.Cols = 8
        grd.FixedCols = 2
        grd.FixedRows = 1
        grd.ColWidth(0) = 800
        grd.ColWidth(1) = 1000
        grd.ColWidth(2) = 2500
        grd.ColWidth(3) = 1000
        grd.ColWidth(4) = 1000
        grd.ColWidth(5) = 4400
        grd.ColWidth(6) = 700
        grd.ColWidth(7) = 700

        Dim rs As New ADODB.Recordset
        'Neu chua co du lieu thi khong cho hien thi form nay
        List1.Items.Clear()
        Combo2.Items.Clear()
        rs.Open("SELECT * FROM donvi order by madv", cn)
        Do While Not rs.EOF
            List1.Items.Add(rs.Fields("tendv").Value)
            Combo2.Items.Add(rs.Fields("madv").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        ' Setting the index raises List1_SelectedIndexChanged, which loads the grid for the first
        ' unit. With no units, capnhatdv is shown instead.
        If List1.Items.Count > 0 Then
            List1.SelectedIndex = 0
        Else
            capnhatdv.Show()
        End If

    End Sub

    ''' <summary>
    ''' Saves the text boxes as one examinee. It validates the input, looks up masv to choose INSERT
    ''' or UPDATE, then changes the grid to match.
    ''' </summary>
    Private Sub capnhat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles capnhat.Click
        Dim rs As New ADODB.Recordset
        Dim masv, holot, ten, ngaysinh, noisinh, lop, madv, sql, ma As String
        Dim id As Integer
        Dim nosql As String
        Dim nhap As Integer
        Dim newrecord, flag As Boolean

        madv = Trim(Combo2.Text)
        masv = Trim(TextBox1.Text)
        holot = Trim(TextBox2.Text)
        ten = Trim(Text1.Text)
        ngaysinh = Trim(TextBox3.Text)
        noisinh = Trim(TextBox4.Text)
        lop = Trim(Text2.Text)
        'Neu không đúng mã sinh viên (8 chữ số)
        If Not isMasvFormat(masv, 8) Then
            MsgBox("Mã SV/HS không đúng ", MsgBoxStyle.Exclamation, "Input Error")
            Exit Sub
        End If
        'kiem tra du lieu bat buoc phai nhap
        If holot = "" Then
            MsgBox("Họ lót không thể rỗng ", MsgBoxStyle.Exclamation, "Input Error")
            TextBox2.Focus()
            Exit Sub
        End If
        If ten = "" Then
            MsgBox("Tên thí sinh không thể rỗng ", MsgBoxStyle.Exclamation, "Input Error")
            Text1.Focus()
            Exit Sub
        End If
        ' The date is optional and is stored as an empty string when blank. "dd/MM/yyyy" passes
        ' unchanged, and a one-digit month is padded, e.g. "05/3/2001" becomes "05/03/2001". A
        ' one-digit day such as "5/03/2001" matches neither pattern and is rejected.
        If ngaysinh <> "" Then
            Dim dt As DateTime
            If Not DateTime.TryParseExact(ngaysinh, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dt) Then
                'Neu người dùng nhập dd/M/yyyy
                If DateTime.TryParseExact(ngaysinh, "dd/M/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dt) Then
                    ngaysinh = dt.ToString("dd/MM/yyyy") 'ép về dạng có số 0 ở đầu
                Else
                    MsgBox("Ngày tháng phải có dạng dd/MM/yyyy", MsgBoxStyle.Exclamation, "Input Error")
                    TextBox3.Focus()
                    Exit Sub
                End If
            End If
        End If

        'tim trong bang thisinh xem co ton tai.. neu khong thi viet lenh insert. neu co roi thi viet lenh update
        sql = "select masv from thisinh where masv = ?"
        ' Whether masv already exists decides the statement. The INSERT takes masv first and the
        ' UPDATE takes it last, so the calls at 194 and 227 pass the values in different orders.
        rs = openCmd(sql, masv)
        If rs.EOF Then
            newrecord = True
            'insert vao bang
            nosql = "insert into thisinh(masv,holot,ten,ngaysinh,noisinh, madv, lop) values(?, ?, ?, ?, ?, ?, ?)"
        Else
            newrecord = False
            'update bang
            nosql = "update thisinh set holot = ?, ten= ?, ngaysinh = ?, noisinh = ?, madv = ?, lop= ? " & "where masv= ?"
        End If
        'close recordset
        rs.Close()
        'thuc hien cap nhat insert or update
        If newrecord = True Then
            ' The new row is always appended at the end, not at its masv sort position. Its number
            ' is the last row's column 0 plus 1, e.g. 7 gives 8. With only the header present,
            ' Val("STT") is 0, so the first row gets 1. Column 7 (sbd) stays empty.
            openCmd(nosql, masv, holot, ten, ngaysinh, noisinh, madv, lop)
            'them vao luoi du lieu
            grd.Row = grd.Rows - 1
            grd.Col = 0
            nhap = Val(grd.Text) + 1
            grd.Rows = grd.Rows + 1
            grd.Row = grd.Rows - 1
            id = grd.Rows - 1
            grd.RowHeight(id) = grd.RowHeight(0)
            grd.Col = 0
            grd.Text = nhap
            grd.TextMatrix(id, 1) = masv
            grd.TextMatrix(id, 2) = holot
            grd.TextMatrix(id, 3) = ten
            grd.TextMatrix(id, 4) = ngaysinh
            grd.TextMatrix(id, 5) = noisinh
            grd.TextMatrix(id, 6) = lop
            If grd.RowIsVisible(id) = False Then grd.TopRow = id
        Else
            'Tim vi tri cua hang can update
            id = 1
            flag = False
            Do While id < grd.Rows And flag = False
                If Trim(grd.TextMatrix(id, 1)) <> masv Then
                    id = id + 1
                Else
                    flag = True
                End If
            Loop
            If id > 0 And id < grd.Rows Then
                If grd.RowIsVisible(id) = False Then grd.TopRow = id
                ' The UPDATE runs only after the user answers Yes. It also writes madv from
                ' Combo2, so an existing record is moved to the current unit.
                ma = MsgBox("Cập nhật lại cho thí sinh này?", MsgBoxStyle.YesNo, "Update Confirm")
                If ma = Windows.Forms.DialogResult.Yes Then
                    openCmd(nosql, holot, ten, ngaysinh, noisinh, madv, lop, masv)
                    grd.TextMatrix(id, 1) = masv
                    grd.TextMatrix(id, 2) = holot
                    grd.TextMatrix(id, 3) = ten
                    grd.TextMatrix(id, 4) = ngaysinh
                    grd.TextMatrix(id, 5) = noisinh
                    grd.TextMatrix(id, 6) = lop
                End If
            Else
                MsgBox("Lỗi tìm vị trí cập nhật")
            End If
        End If
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus along TextBox2, Text1, TextBox3, TextBox4 and Text2, and from
    ''' Text2 to the save button. Each handler does only its own step.
    ''' </summary>
    Private Sub Text2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            capnhat.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            Text1.Focus()
        End If
    End Sub

    Private Sub Text1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            Text2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties the six edit boxes but leaves the grid alone.
    ''' </summary>
    Private Sub clearText()
        TextBox1.Text = ""
        TextBox2.Text = ""
        Text1.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        Text2.Text = ""
    End Sub


    Private Sub thoat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles thoat.Click
        Me.Close()
    End Sub

    Private Sub xoa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles xoa.Click
        Dim rs As New ADODB.Recordset
        Dim masv As String
        Dim i, j As Integer
        ' The key is read from the grid's current row, not from TextBox1, so edits typed into the
        ' box do not change which record is deleted.
        masv = Trim(grd.TextMatrix(grd.Row, 1))

        ' Deletion is refused while any bailam row links to this examinee through sbd. masv comes
        ' from the selected grid row, the row that is removed below.
        rs = openCmd("select masv from bailam, thisinh where bailam.sbd=thisinh.sbd and masv= ?", masv)

        ' The record is deleted only when the join returned no rows. Otherwise the grid is left as
        ' it was and a message names the masv.
        If rs.EOF() Then
            openCmd("delete from thisinh where masv = ?", masv)
            i = grd.Row
            ' RemoveItem is used only while more than one data row exists. When the last data row
            ' is deleted, the grid is cut back to its header row and the boxes are cleared.
            If grd.Rows > 2 Then
                grd.RemoveItem(i)

                'sua lai thu tu o ben trai grd
                grd.Col = 0
                ' Renumbers the rows after the removed one. Deleting row 3 of 5, for example,
                ' shifts old rows 4 and 5 up and turns their numbers into 3 and 4.
                For j = i To grd.Rows - 1
                    grd.Row = j
                    grd.Text = Val(grd.Text) - 1
                Next
                'chuyen con tro
                If i < grd.Rows Then
                    grd.Row = i
                Else
                    grd.Row = grd.Rows - 1
                End If
                grd_ClickEvent(grd, New System.EventArgs()) 'goi su kien cua ngoang luoi
            Else
                grd.Rows = 1
                clearText()
            End If
            If grd.RowIsVisible(grd.Row) = False Then grd.TopRow = grd.Row
        Else
            MsgBox("Không thể xóa thí sinh có masv='" & masv & "' vì đang có bài thi", vbCritical, "Action fail")
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Copies columns 1 to 6 of the current row into the edit boxes; sbd in column 7 is not copied.
    ''' Clicks on the header row do nothing. grd.Col is saved and restored because reading each cell
    ''' moves the current column.
    ''' </summary>
    Private Sub grd_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.ClickEvent
        Dim i As Integer = grd.Col
        If grd.Row = 0 Then Exit Sub
        grd.Col = 1
        TextBox1.Text = grd.Text
        grd.Col = 2
        TextBox2.Text = grd.Text
        grd.Col = 3
        Text1.Text = grd.Text
        grd.Col = 4
        TextBox3.Text = grd.Text
        grd.Col = 5
        TextBox4.Text = grd.Text
        grd.Col = 6
        Text2.Text = grd.Text
        grd.Col = i
    End Sub

    ''' <summary>
    ''' Enter in the grid loads the current row and puts focus on TextBox2, the first field after
    ''' masv.
    ''' </summary>
    Private Sub grd_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSHierarchicalFlexGridLib.DMSHFlexGridEvents_KeyPressEvent) Handles grd.KeyPressEvent
        Dim KeyAscii As Short = e.keyAscii
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            grd_ClickEvent(grd, New System.EventArgs())
            TextBox2.Focus()
        End If
    End Sub


    Private Sub grd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.Enter
    End Sub
End Class

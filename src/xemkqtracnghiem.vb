' Shows combined multiple-choice results in a grid, filtered by candidate number, exam code and
' unit. On load, two parallel lists are filled from bailamcuadv: List1 holds unit names and List2
' holds the matching unit code at the same index, followed by a final "all units" entry whose code
' is "TC". Choosing a unit in List1 copies its index to List2, clears both text boxes and reloads.
' loadkq reads TextBox1, TextBox2 and List2.Text, queries ketquatonghop through the shared
' connection cn, and binds the rows to DataGridView1. Pressing Enter moves focus from TextBox1 to
' TextBox2 and then to the load button.
Imports VB = Microsoft.VisualBasic
Friend Class xemkqtracnghiem
    Inherits System.Windows.Forms.Form

    Private Sub CommanButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommanButton1.Click
        'loading data
        Call loadkq()
        ' Focus returns to the candidate-number box so the next lookup can be typed right away.
        TextBox1.Focus()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub CommandButton2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandButton2.Click
        ' Each check returns a string, and any non-blank result is listed to the user. The first
        ' two messages are only informational. A non-blank third result stops the report form from
        ' opening.
        Dim st As String = Trim(checkdethi)
        If st <> "" Then
            MsgBox("Không có thông tin về các đề thi này: " & st, MsgBoxStyle.Information, "Info")
        End If

        st = Trim(checkdapan)
        If st <> "" Then
            MsgBox("Không có đáp án cho các mã đề này : " & st, MsgBoxStyle.Information, "Info")
        End If

        st = Trim(checkCauTraLoiDapAn)
        If st <> "" Then
            MsgBox("Lỗi trong các đáp án: " & st & ". Xin kiểm tra cẩn thận các đáp án", MsgBoxStyle.Critical, "Error")
        Else
            inkqtheoSbd.Show()
        End If

    End Sub


    ''' <summary>
    ''' Each non-empty filter adds one condition: the first uses WHERE and any later one uses AND,
    ''' which is why the branches are nested. A unit code of "TC" adds no unit condition. An empty
    ''' code matches rows whose madv is null, since units with a null code were listed as "". For
    ''' example, a blank number, exam code "12" and "TC" give "... where made = 12 order by sbd,
    ''' made".
    ''' </summary>
    Private Sub loadkq()
        Dim rs As New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor
        Dim sSQL As String = "SELECT sbd, holot, ten, ngaysinh, noisinh, made, socaudung, socau, diem FROM ketquatonghop"
        Dim sbd As String = Trim(TextBox1.Text)
        Dim made As String = Trim(TextBox2.Text)
        Dim madv As String = Trim(List2.Text)
        If sbd <> "" Then
            ' Single quotes are doubled so the value stays inside the SQL string literal.
            sSQL &= " where sbd = '" & Replace(sbd, "'", "''") & "'"
            If made <> "" Then
                ' Val turns the exam code into a number, so non-numeric text becomes 0.
                sSQL &= " and made = " & Str(Val(made))
            End If
            If madv <> "TC" Then
                If madv = "" Then
                    sSQL &= " and isnull(madv)  "
                Else
                    sSQL &= " and madv = '" & Replace(madv, "'", "''") & "'"
                End If
            End If

        Else
            If made <> "" Then
                sSQL &= " where made = " & Str(Val(made))
                If madv <> "TC" Then
                    If madv = "" Then
                        sSQL &= " and isnull(madv)  "
                    Else
                        sSQL &= " and madv = '" & Replace(madv, "'", "''") & "'"
                    End If
                End If

            Else
                If madv <> "TC" Then
                    If madv = "" Then
                        sSQL &= " where isnull(madv)  "
                    Else
                        sSQL &= " where madv = '" & Replace(madv, "'", "''") & "'"
                    End If
                End If
            End If
        End If
        sSQL &= " order by sbd, made"
        rs.Open(sSQL, cn)

        Dim ds As New DataSet("kết quả thi")
        Dim da As New OleDb.OleDbDataAdapter
        ' The ADODB recordset is copied into table "ketqua" with columns in SELECT order. The
        ' header and width indexes 0 to 8 below depend on that order.
        da.Fill(ds, rs, "ketqua")
        Me.DataGridView1.DataSource = ds.Tables("ketqua")
        Me.DataGridView1.Columns(0).HeaderText = "SBD"
        Me.DataGridView1.Columns(1).HeaderText = "Họ lót"
        Me.DataGridView1.Columns(2).HeaderText = "Tên"
        Me.DataGridView1.Columns(3).HeaderText = "Ngày sinh"
        Me.DataGridView1.Columns(4).HeaderText = "Nơi sinh"
        Me.DataGridView1.Columns(5).HeaderText = "Mã đề"
        Me.DataGridView1.Columns(6).HeaderText = "TL đúng"
        Me.DataGridView1.Columns(7).HeaderText = "TS câu"
        Me.DataGridView1.Columns(8).HeaderText = "Điểm"

        Me.DataGridView1.Columns(0).Width = 70
        Me.DataGridView1.Columns(1).Width = 200
        Me.DataGridView1.Columns(2).Width = 70
        Me.DataGridView1.Columns(3).Width = 120
        Me.DataGridView1.Columns(4).Width = 220
        Me.DataGridView1.Columns(5).Width = 50
        Me.DataGridView1.Columns(6).Width = 50
        Me.DataGridView1.Columns(7).Width = 50
        Me.DataGridView1.Columns(8).Width = 50

        Dim dataFormatStyle As New DataGridViewCellStyle()
        dataFormatStyle.Font = New Font(DataGridView1.Font.FontFamily, DataGridView1.Font.Size, FontStyle.Bold)
        dataFormatStyle.ForeColor = Color.Red
        ' Only column 8, the score, is shown in bold red.
        For Each r As DataGridViewRow In Me.DataGridView1.Rows
            r.Cells(8).Style.ApplyStyle(dataFormatStyle)
        Next

        Me.Label5.Text = " Có " & DataGridView1.Rows.Count & " phiếu được hiển thị"

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub xemkqtracnghiem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        ' Both lists are filled together so each index in List1 points to the same unit's code in
        ' List2.
        List1.Items.Clear()
        List2.Items.Clear()
        Dim ss As String = "select * from bailamcuadv order by madv"
        rs.Open(ss, cn)
        Do Until rs.EOF
            ' Rows with a null unit name are skipped in both lists, which keeps the two lists
            ' aligned.
            If Not (IsDBNull(rs.Fields("tendonvi").Value)) Then
                List1.Items.Add(rs.Fields("tendonvi").Value)
                If Not (IsDBNull(rs.Fields("madv").Value)) Then
                    List2.Items.Add(rs.Fields("madv").Value)
                Else
                    List2.Items.Add("")
                End If
            End If

            rs.MoveNext()
        Loop
        rs.Close()
        List1.Items.Add("Tất cả các đơn vị")
        List2.Items.Add("TC")
        ' Selecting the first entry raises SelectedIndexChanged, which loads that unit's results
        ' when the form opens.
        List1.SelectedIndex = 0

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' List2 is never chosen directly; it always follows List1's index, and loadkq reads its
        ' text as the unit code.
        List2.SelectedIndex = List1.SelectedIndex
        TextBox1.Text = ""
        TextBox2.Text = ""
        Call loadkq()

    End Sub

    Private Sub TextBox1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter moves focus to the exam-code box.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            Me.TextBox2.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TextBox2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter moves focus to the load button, so a second Enter runs the query.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            Me.CommanButton1.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
End Class

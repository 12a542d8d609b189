' A review form for one scanned answer sheet, opened from HT_CacBaiduyetlai, which it hides while
' active and shows again when it closes. show_answer loads the sheet's per-question answers into
' an editable grid, lists and marks in red every answer that is not exactly one character, and
' shows the scan or hands it to the shell. A grid edit is checked and written to chitietbailam,
' and a log entry is appended to bailam.nhatky; Button1 rewrites the candidate number and exam
' code the same way. The status buttons write into the caller's row rowcur, so rowcur must be set
' before any of them is clicked.
Option Strict Off
Option Explicit On
Friend Class HT_1_bai_duyetlai
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zoom step for Button3 and Button4: a 100 px picture becomes 120 px after one zoom in, then
    ''' 96 px after one zoom out, so the two steps do not cancel.
    ''' </summary>
    Private Const sSize As Double = 0.2 '20%
    Private Declare Function FindWindow Lib "user32"  Alias "FindWindowA"(ByVal lpClassName As String, ByVal lpWindowName As String) As Long

    ''' <summary>
    ''' Row index in HT_CacBaiduyetlai.DataGridView1 for this sheet; status text goes to its column
    ''' 6, and Command1 reads a file name from its column 0.
    ''' </summary>
    Public rowcur As Int16
    ''' <summary>
    ''' Set by show_answer; every later bailam lookup and update is keyed on it.
    ''' </summary>
    Dim file_name As String
    ''' <summary>
    ''' Column-1 value captured on CellEnter, then logged as the old answer or restored after a
    ''' rejected edit.
    ''' </summary>
    Public currContent As String
    Private Sub Command5_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command5.Click
        HT_CacBaiduyetlai.Show()
        Me.Close()
    End Sub
    Private Sub ShowRevisedSheet_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        HT_CacBaiduyetlai.Hide()
    End Sub

    ''' <summary>
    ''' Button1 and Button2 stay disabled until pb1_LoadCompleted, so they only work once a JPG scan
    ''' has loaded.
    ''' </summary>
    Public Sub ShowRevisedSheet_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        Panel1.AutoScroll = True
        Button1.Enabled = False
        Button2.Enabled = False
        pb1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub
    ''' <summary>
    ''' The original sbd and made go to Text1 and Text2, and editable copies go to TextBox2 and
    ''' TextBox1; Button1 compares the two pairs to build its log.
    ''' </summary>
    Public Sub show_answer(ByVal sbd As String, ByVal made As Int16, ByVal fn As String, ByVal fileOut As String)
        Dim sqlchitiet, sqlCauran As String
        Dim rss As New ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Me.Show()
        Text1.Text = sbd
        Text2.Text = made

        TextBox2.Text = sbd
        TextBox1.Text = made

        Me.Text = "Phiếu " & fn
        file_name = fn
        sqlchitiet = "SELECT sttcau, phuongan FROM xemBLkhongcandapan where filename = '" & Replace(fn, "'", "''") & "'"
        ' Returns only questions whose trimmed answer is not one character, such as a blank or a
        ' double mark, for the RichTextBox list.
        sqlCauran = String.Format("SELECT sttcau, phuongan FROM xemBLkhongcandapan where filename = '{0}' and len(trim(phuongan))<>1", Replace(fn, "'", "''"))
        rss.Open(sqlchitiet, cn)
        rs.Open(sqlCauran, cn)
        Dim dset As DataSet = New DataSet(fn)
        Dim dadapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        ' Copies the recordset rows into the DataTable "Chitietbailam". Grid edits change only
        ' this table; the database is written in CellEndEdit.
        dadapter.Fill(dset, rss, "Chitietbailam")

        DataGridView1.DataSource = dset.Tables("Chitietbailam")
        DataGridView1.Columns(0).HeaderText = "STT"
        DataGridView1.Columns(1).HeaderText = "P.Án"
        DataGridView1.Columns(0).Width = 35
        DataGridView1.Columns(1).Width = 35
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(0).DefaultCellStyle.BackColor = Color.LightGray
        ' Appends one line per flagged question, such as "Câu 7: AB". The box is appended to and
        ' is not cleared here.
        While Not rs.EOF
            RichTextBox1.AppendText(String.Format("Câu {0}: {1}", rs.Fields("sttcau").Value, rs.Fields("phuongan").Value) & vbCrLf)
            rs.MoveNext()
        End While
        rs.Close()
        rss.Close()

        Dim strps As String
        ' Repeats the sqlCauran test on the grid rows, so the same questions show in red.
        For Each r As DataGridViewRow In DataGridView1.Rows
            strps = Trim(r.Cells(1).Value.ToString())
            If Len(strps) <> 1 Then
                r.DefaultCellStyle.BackColor = Color.Red
                r.DefaultCellStyle.ForeColor = Color.White
            End If
        Next

        ' fileOut takes precedence over fn. If neither file exists, nothing is shown and Button1
        ' and Button2 stay disabled.
        If checkFile(fileOut) Then
            Dim ext As String
            ' Takes the dot plus at most the next three characters, so "scan.jpg" gives ".JPG".
            ' A name with no dot gives "", and ".jpeg" gives ".JPE", which goes to the shell
            ' branch.
            ext = Strings.Left(IO.Path.GetExtension(fileOut), 4).ToUpper()
            If ext = ".JPG" Then
                pb1.ImageLocation = fileOut
            Else
                ' A scan that is not a JPG opens in its associated program. pb1 never loads then,
                ' so Button1 and Button2 remain disabled.
                Call mShellExecute.ShellEx(fileOut, mShellExecute.EShellShowConstants.SW_NORMAL, "", "", "open", Me.Handle.ToInt32)
            End If
        Else
            If checkFile(fn) Then
                Dim ext As String
                ext = Strings.Left(IO.Path.GetExtension(fn), 4).ToUpper()
                If ext = ".JPG" Then
                    pb1.ImageLocation = fn
                Else
                    Call mShellExecute.ShellEx(fn, mShellExecute.EShellShowConstants.SW_NORMAL, "", "", "open", Me.Handle.ToInt32)
                End If
            End If
        End If

    End Sub
    Private Sub ShowRevisedSheet_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HT_CacBaiduyetlai.Show()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, reads the current log, appends the SBD and code changes, then writes
    ''' sbd, made and nhatky back in a single update.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sbdNew, sbdOld, made, madenew, nhatky, stringlenh As String
        Dim rs As New ADODB.Recordset
        Dim result As Microsoft.VisualBasic.MsgBoxResult
        sbdNew = TextBox2.Text
        madenew = TextBox1.Text
        sbdOld = Text1.Text
        made = Text2.Text
        result = MsgBox("Bạn muốn nhập sửa SBD = " & sbdNew & ", mã đề = " & madenew & " cho bài thi này?", MsgBoxStyle.OkCancel)
        nhatky = ""
        If result = vbCancel Then
            Return
        Else
            stringlenh = String.Format("SELECT nhatky FROM bailam WHERE filename = '{0}'", Replace(file_name, "'", "''"))
            rs.Open(stringlenh, cn)
            If Not rs.EOF Then
                ' Appending "" turns a database null into an empty string.
                nhatky = rs.Fields("nhatky").Value & ""
            Else
                MsgBox("Lỗi cập nhật phiếu " & file_name)
                rs.Close()
                Return
            End If
            rs.Close()
            ' For example, 123 changed to 124 appends " SBD = 123 thanh 124;". The MADE entry
            ' below has no leading space.
            If sbdOld <> sbdNew Then nhatky &= " SBD = " & sbdOld & " thanh " & sbdNew & ";"
            If made <> madenew Then nhatky &= "MADE = " & made & " thanh " & madenew & ";"
            ' CInt fails on non-numeric exam-code text before any update is sent.
            stringlenh = "Update BAILAM set sbd = '" & Replace(sbdNew, "'", "''") & "', made = " & CInt(madenew) & ", nhatky = '" & Replace(nhatky, "'", "''") & "' where filename = '" & Replace(file_name, "'", "''") & "'"
            cn.Execute(stringlenh)
        End If
    End Sub
    Private Sub pb1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles pb1.LoadCompleted
        ' The scan is shown at half its natural size. For example, a 2000×2800 image becomes
        ' 1000×1400 inside the auto-scrolling panel.
        pb1.Width = pb1.Image.Width * 0.5
        pb1.Height = pb1.Image.Height * 0.5
        Button1.Enabled = True
        Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Marks the caller's row for re-marking and flags the list as changed, which enables its
    ''' Command2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        HT_CacBaiduyetlai.DataGridView1.Rows(rowcur).Cells(6).Value = "0- Chấm lại"
        HT_CacBaiduyetlai.change = True
        HT_CacBaiduyetlai.Command2.Enabled = True
        HT_CacBaiduyetlai.Show()
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pb1.Width = pb1.Width * (1 + sSize)
        pb1.Height = pb1.Height * (1 + sSize)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        pb1.Width = pb1.Width * (1 - sSize)
        pb1.Height = pb1.Height * (1 - sSize)
    End Sub

    ''' <summary>
    ''' Same as Button2, but sets the row status to "2 - OK".
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        HT_CacBaiduyetlai.DataGridView1.Rows(rowcur).Cells(6).Value = "2 - OK"
        HT_CacBaiduyetlai.change = True
        HT_CacBaiduyetlai.Command2.Enabled = True
        HT_CacBaiduyetlai.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the row for re-marking and opens its file, taken from column 0 of the caller's row,
    ''' through OpenPaint before returning to the list.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        HT_CacBaiduyetlai.DataGridView1.Rows(rowcur).Cells(6).Value = "0 - chấm lại"
        HT_CacBaiduyetlai.change = True
        HT_CacBaiduyetlai.Command2.Enabled = True
        Dim filename As String = CStr(HT_CacBaiduyetlai.DataGridView1.Rows(rowcur).Cells(0).Value)
        OpenPaint(filename)
        HT_CacBaiduyetlai.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Accepts one letter A–D, saves it to chitietbailam for this sheet and question, and logs the
    ''' change. Any other input is rolled back to currContent.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim validAnswer As String = "ABCD"
        Dim phuongan, stringlenh As String
        Dim oldContent As String = currContent
        ' A cleared cell holds a database null, which becomes "" here and is refused below.
        phuongan = UCase(DataGridView1.CurrentRow.Cells(1).Value & "")
        Dim mafile As Integer = 0
        Dim nhatky As String = ""
        Dim rs As New ADODB.Recordset
        ' Writes the upper-cased value back, so an entry of "b" shows as "B".
        DataGridView1.CurrentRow.Cells(1).Value = phuongan
        ' Only upper-case input reaches this test, because the cell was upper-cased just above;
        ' anything but one letter A-D is rolled back to the value from before the edit.
        If Len(phuongan) = 1 AndAlso validAnswer.IndexOf(phuongan) > -1 Then
            stringlenh = String.Format("SELECT mafile, nhatky FROM bailam where filename = '{0}'", Replace(file_name, "'", "''"))
            rs.Open(stringlenh, cn)
            If Not rs.EOF Then
                ' mafile links the bailam row to its chitietbailam rows; both updates below use
                ' it.
                mafile = CInt(rs.Fields("mafile").Value)
                nhatky &= rs.Fields("nhatky").Value
            Else
                MsgBox("không cập nhật được phương án cho file " & file_name)
                rs.Close()
                Return
            End If

            rs.Close()
            ' sttcau comes from the read-only column 0. phuongan has already passed the A–D check.
            stringlenh = String.Format("UPDATE chitietbailam SET phuongan = '{0}' WHERE mafile = {1} and sttcau = {2}", DataGridView1.CurrentRow.Cells(1).Value, mafile, DataGridView1.CurrentRow.Cells(0).Value)
            cn.Execute(stringlenh)
            ' Appends an entry such as "5:A->C, " to the existing log text.
            nhatky &= String.Format("{0}:{1}->{2}, ", DataGridView1.CurrentRow.Cells(0).Value, oldContent, phuongan)
            stringlenh = "Update BAILAM set nhatky = '" & Replace(nhatky, "'", "''") & "' where mafile = " & mafile
            cn.Execute(stringlenh)
        Else
            Beep()
            DataGridView1.CurrentRow.Cells(1).Value = currContent
            MsgBox("Nhập phương án sai.Phương án phải là kí tự [A-D]")
        End If

    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Always captures column 1 of the current row, whichever cell was entered. Column 0 is
        ' read-only, so only column 1 can be edited.
        currContent = DataGridView1.CurrentRow.Cells(1).Value
    End Sub
End Class

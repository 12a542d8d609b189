' Marking review through the menus: the sheets to review (DUYET), a candidate's sheets (XEMBAILAM)
' and the answer keys (XEMDPAN), on analyzed sheets and keys laid in the database.
Imports System.Drawing
Imports System.Reflection

Public Class ReviewTests
    ''' <summary>
    ''' Every image the tests make goes under this one temp folder. The assertions rebuild expected
    ''' paths from it, e.g. Path.Combine(dir, "s1_out.jpg") for the image the review view must show.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "automark-review")

    ' A small white JPG in the temp folder; its path is stored as filename or fileoutput.
    Private Function Jpg(ByVal name As String) As String
        Dim p As String = Path.Combine(dir, name)
        ' Bitmap.Save does not create folders, so the folder is made first. Calling Jpg again with
        ' the same name overwrites the earlier file.
        Directory.CreateDirectory(dir)
        ' Only the file's path matters to the tests; a plain 40 by 60 white picture gives the
        ' forms a real image to load.
        Using b As New Bitmap(40, 60)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
            End Using
            b.Save(p, Imaging.ImageFormat.Jpeg)
        End Using
        Return p
    End Function

    ' Keys 101 (A B C D, 1 point each) and 102 (D C B A, the last worth 2). Analyzed sheets:
    ' s1 (mafile 1, 000001, 101) leaves question 2 blank and over-marks 3; s2 (mafile 2, 102) has
    ' an SBD no candidate has; s3 (mafile 3, 000002, 101) is clean.
    Private Function StartWithSheets() As AutoMark.Main
        ' s1 matches SV1 and s3 matches SV2, while s2's SBD 999999 matches no candidate, which is
        ' the reason the review list later gives for it.
        Dim main As AutoMark.Main = StartProgram()
        Sql("insert into donvi values ('01', 'Khoa Toán')", "insert into mon values (1, 'Toán')",
            "insert into dethi values (101, 1)", "insert into dethi values (102, 1)",
            "insert into thisinh (masv, sbd, holot, ten, ngaysinh, noisinh, madv) values ('SV1', '000001', 'Nguyễn Văn', 'An', '01/02/2000', 'Huế', '01')",
            "insert into thisinh (masv, sbd, holot, ten, madv) values ('SV2', '000002', 'Trần Thị', 'Bình', '01')")
        ' Each entry is exam code, answers and points, comma-separated in question order. Question
        ' q takes item q - 1 of each list, so question 4 of key 102 gets A worth 2.
        For Each k As String() In {New String() {"101", "A,B,C,D", "1,1,1,1"}, New String() {"102", "D,C,B,A", "1,1,1,2"}}
            Dim f As String = Jpg("k" & k(0) & ".jpg")
            ' The key's image path ties the key to its answers: the same f is written into every
            ' chitietdapan row below.
            Sql(String.Format("insert into thongtindapan values ('{0}', {1}, 4, 1, '{2}', '')", f, k(0), Jpg("k" & k(0) & "_out.jpg")))
            For q As Integer = 1 To 4
                Sql(String.Format("insert into chitietdapan values ('{0}', {1}, '{2}', {3})", f, q, k(1).Split(","c)(q - 1), k(2).Split(","c)(q - 1)))
            Next
        Next
        ' An empty item between commas is a blank question and a two-letter item such as AC is an
        ' over-marked one. s1's "A,,AC,D" has both, which is what the review list reports for it.
        For Each s As String() In {New String() {"s1", "000001", "101", "A,,AC,D"}, New String() {"s2", "999999", "102", "D,C,B,B"}, New String() {"s3", "000002", "101", "A,B,C,D"}}
            ' mafile is left to the database, and the tests rely on it numbering the sheets 1, 2
            ' and 3 in this insert order, as the later queries on mafile = 1 and 2 show.
            Sql(String.Format("insert into bailam (filename, sbd, made, socaucuaphieu, trangthai, fileoutput, nhatky) values ('{0}', '{1}', {2}, 4, '1', '{3}', '')",
                              Jpg(s(0) & ".jpg"), s(1), s(2), Jpg(s(0) & "_out.jpg")))
            For q As Integer = 1 To 4
                ' max(mafile) is the sheet inserted just above, so each answer row lands on its
                ' own sheet only as long as sheets and their answers are written in this order.
                Sql(String.Format("insert into chitietbailam select max(mafile), {0}, '{1}' from bailam", q, s(3).Split(","c)(q - 1)))
            Next
        Next
        Return main
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or an empty string when the query finds
    ''' no row.
    ''' </summary>
    Private Function Value(ByVal sql As String) As String
        Dim rs As New ADODB.Recordset
        ' Reads through the program's own connection, so it sees what the forms have just written.
        rs.Open(sql, AutoMark.Module_Connect.cn)
        Value = If(rs.EOF, "", rs.Fields(0).Value & "")
        rs.Close()
    End Function

    ''' <summary>
    ''' Polls for up to 10 seconds, pumping the message queue so the form's pending work can finish;
    ''' the final assert makes a timeout fail the test instead of hanging it.
    ''' </summary>
    Private Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(10)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    Private Sub DoubleClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer)
        ' The current cell is set first so that a handler reading the grid's current cell sees the
        ' same cell the event names.
        g.CurrentCell = g.Rows(row).Cells(col)
        ' OnCellDoubleClick is protected, so it is reached by reflection. It raises
        ' CellDoubleClick as a real double-click would, with no mouse or focused window needed.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    Private Sub TypeAnswer(ByVal g As DataGridView, ByVal row As Integer, ByVal text As String)
        g.CurrentCell = g.Rows(row).Cells(1)
        ' BeginEdit(True) selects the cell's text so the new text replaces it. EndEdit then
        ' commits, and that commit is where the view takes or refuses the value, as the test
        ' checks.
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub DuyetListsSheetsToReviewEditsThemAndSavesTheStatusChosen()
        Dim main As AutoMark.Main = StartWithSheets()
        Dim s1 As String = Path.Combine(dir, "s1.jpg")
        main.DUYET.PerformClick()
        Dim list As AutoMark.HT_CacBaiduyetlai = AutoMark.My.MyProject.Forms.HT_CacBaiduyetlai
        Dim g As DataGridView = list.DataGridView1
        Assert.Equal("Có 2 phiếu cần duyệt", list.Label4.Text)
        ' Row order is not relied on: s1 is found by its file path in column 0, and s2 takes the
        ' other row.
        Dim r1 As Integer = If(CStr(g.Rows(0).Cells(0).Value) = s1, 0, 1), r2 As Integer = 1 - r1
        Assert.Equal("Có câu bỏ trống. Có câu tô nhiều phương án.", g.Rows(r1).Cells(5).Value)
        Assert.Equal("SBD không có trong danh sách thí sinh.", g.Rows(r2).Cells(5).Value)
        ' Double-clicking the status cycles 1 → 2 → 0 → 1.
        For Each expected As String In {"2- OK ", "0-Chấm lại", "1"}
            ' Three double-clicks bring s2's status back to 1, so the status saved later does not
            ' come from this cycling.
            DoubleClickCell(g, r2, 6)
            Assert.Equal(expected, g.Rows(r2).Cells(6).Value)
        Next
        Assert.True(list.Command2.Enabled)

        ' The sheet view: image, answers with the doubtful ones, an answer edited, a bad letter refused, Paint.
        DoubleClickCell(g, r1, 0)
        Dim view As AutoMark.HT_1_bai_duyetlai = AutoMark.My.MyProject.Forms.HT_1_bai_duyetlai
        ' Button1 turning on is the sign that the view has finished loading the sheet.
        WaitFor(Function() view.Button1.Enabled)
        Assert.Equal(Path.Combine(dir, "s1_out.jpg"), view.pb1.ImageLocation)
        ' Only the doubtful questions are listed: 2 is blank and 3 has AC. Carriage returns are
        ' dropped so the check does not depend on the line ending used.
        Assert.Equal("Câu 2: " & vbLf & "Câu 3: AC" & vbLf, view.RichTextBox1.Text.Replace(vbCr, ""))
        Using boxes As New MessageBoxes()
            ' A lower-case c is stored upper-case at once, and the sheet's nhatky gains "2:->C, "
            ' for question 2.
            TypeAnswer(view.DataGridView1, 1, "c")
            Assert.Equal("C", Value("select phuongan from chitietbailam where mafile = 1 and sttcau = 2"))
            Assert.Equal("2:->C, ", Value("select nhatky from bailam where mafile = 1"))
            ' Neither a letter past D, two letters nor a cleared cell is taken.
            For Each bad As String In {"E", "AB", ""}
                ' Each refused entry shows one box, which is why three identical texts are
                ' expected below.
                TypeAnswer(view.DataGridView1, 2, bad)
            Next
            Assert.Equal("AC", view.DataGridView1.Rows(2).Cells(1).Value)
            Assert.Equal("AC", Value("select phuongan from chitietbailam where mafile = 1 and sttcau = 3"))
            ' Command1 is clicked inside the same scope; the count of three texts shows it adds no
            ' box of its own.
            view.Command1.PerformClick()
            Assert.Equal(Enumerable.Repeat("Nhập phương án sai.Phương án phải là kí tự [A-D]", 3), boxes.Texts)
        End Using
        ' Editing an answer leaves s1 marked for re-marking in the list.
        Assert.Equal("0 - chấm lại", g.Rows(r1).Cells(6).Value)

        ' The second sheet gets its SBD corrected (after one cancel) and is approved.
        DoubleClickCell(g, r2, 1)
        view = AutoMark.My.MyProject.Forms.HT_1_bai_duyetlai
        WaitFor(Function() view.Button1.Enabled)
        view.TextBox2.Text = "000002"
        ' The boxes are answered in order: the first confirmation is cancelled and leaves the SBD
        ' as it was, and the second is accepted.
        Using boxes As New MessageBoxes(DialogResult.Cancel, DialogResult.OK)
            view.Button1.PerformClick()
            Assert.Equal("999999", Value("select sbd from bailam where mafile = 2"))
            view.Button1.PerformClick()
            Assert.Equal(2, boxes.Texts.Count)
        End Using
        ' The corrected SBD is saved and the change is appended to nhatky. Here || concatenates in
        ' the database's SQL, so both come back in one value.
        Assert.Equal("000002| SBD = 999999 thanh 000002;", Value("select sbd || '|' || nhatky from bailam where mafile = 2"))
        view.Command2.PerformClick()

        ' Saving re-marks the first sheet (its answers deleted) and approves the second.
        Using boxes As New MessageBoxes()
            list.Command2.PerformClick()
            Assert.Equal("Có  1 file(s) được yêu cầu chấm lại ", boxes.All)
        End Using
        ' Sending a sheet back sets its status text and deletes its answers, so it is marked again
        ' from the image.
        Assert.Equal("0 - chấm lại|0", Value("select trangthai || '|' || (select count(*) from chitietbailam where mafile = 1) from bailam where mafile = 1"))
        Assert.Equal("2 - OK", Value("select trangthai from bailam where mafile = 2"))
        Assert.Equal("Có 0 phiếu cần duyệt", list.Label4.Text)
    End Sub

    <Fact>
    Public Sub XemBaiLamShowsScoreAnswersImageAndDeletesMarks()
        Dim main As AutoMark.Main = StartWithSheets()
        main.XEMBAILAM.PerformClick()
        Dim f As AutoMark.xemBlam = AutoMark.My.MyProject.Forms.xemBlam
        ' Every sheet's SBD is listed, including 999999, which matches no candidate.
        Assert.Equal({"000001", "000002", "999999"}, f.Combo1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        Assert.Equal("Nguyễn Văn An 01/02/2000 Huế 101", String.Join(" ", f.TextBox2.Text, f.Text1.Text, f.TextBox3.Text, f.TextBox4.Text, f.Combo2.Text))
        f.CheckBox1.Checked = True
        f.Command1.PerformClick()
        WaitFor(Function() f.Button1.Enabled)
        Assert.Equal(Path.Combine(dir, "s1_out.jpg"), f.pb1.ImageLocation)
        ' s1's answers are A, blank, AC and D against A B C D. Only questions 1 and 4 are right,
        ' giving 2 of 4 points, and 2/4 of 10 is 5.
        Assert.Equal("2/4 5", f.Text2.Text & " " & f.TextBox1.Text)
        ' Each row is question, sheet answer and key answer; the blank question 2 has an empty
        ' middle cell.
        Assert.Equal("1 A A|2  B|3 AC C|4 D D", String.Join("|", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(
            Function(r) String.Join(" ", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value))))

        ' The sheet with the unknown SBD: key 102 weighs its last question 2, so 3 of 4 gives 6.
        f.Combo1.SelectedIndex = 2
        f.CommandButton1.PerformClick()
        Assert.Equal("3/4 6", f.Text2.Text & " " & f.TextBox1.Text)
        ' Command2 raises no box, and none of the texts mentions MSPaint. The first Command3 is
        ' answered No and changes nothing; the second is answered Yes.
        Using boxes As New MessageBoxes(DialogResult.No, DialogResult.Yes)
            f.Command2.PerformClick()
            f.Command3.PerformClick()
            Assert.Equal("1", Value("select trangthai from bailam where mafile = 2"))
            f.Command3.PerformClick()
            Assert.Equal(2, boxes.Texts.Count)
            Assert.DoesNotContain("MSPaint", boxes.All)
        End Using
        ' Deleting the marks sets trangthai to 0 and removes the sheet's answers, and the form
        ' then closes itself.
        Assert.Equal("0|0", Value("select trangthai || '|' || (select count(*) from chitietbailam where mafile = 2) from bailam where mafile = 2"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub XemDapAnShowsEachKey()
        Dim main As AutoMark.Main = StartWithSheets()
        main.XEMDPAN.PerformClick()
        Dim f As AutoMark.xemdapan = AutoMark.My.MyProject.Forms.xemdapan
        Assert.Equal({"101", "102"}, f.List2.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        For Each k As String() In {New String() {"101", "1 A 1|2 B 1|3 C 1|4 D 1"}, New String() {"102", "1 D 1|2 C 1|3 B 1|4 A 2"}}
            f.List2.SelectedIndex = f.List2.Items.IndexOf(k(0))
            ' List1 shows the selected key's image path.
            Assert.Equal(Path.Combine(dir, "k" & k(0) & ".jpg"), f.List1.Text)
            Assert.Equal(k(1), String.Join("|", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(
                Function(r) String.Join(" ", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value))))
            ' The picture box loads asynchronously and shows InitialImage meanwhile, so the wait
            ' is for the real image.
            WaitFor(Function() f.pb1.Image IsNot Nothing AndAlso f.pb1.Image IsNot f.pb1.InitialImage)
            Assert.Equal(Path.Combine(dir, "k" & k(0) & "_out.jpg"), f.pb1.ImageLocation)
        Next
        f.Command1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class

' Results, statistics and log screens, driven from Main's menus on analyzed sheets of two units, two
' subjects, three exam codes and two rooms, plus unmarked and problem sheets.
Imports System.Data
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

Public Class StatisticsTests
    ' Scores: s1 10 and s4 7.5 (101: A 1 point, B 3 points), s3 5 (102), s2 5, s5 10 and u2 5 (201).
    ' u2 has no SBD, so it counts with no unit; u1 ('0') and u3 ('0-Chấm lại') are not marked.
    Private Function Start() As AutoMark.Main
        Dim main As AutoMark.Main = StartProgram()
        ' Candidate 4 has no unit, and rooms 1 and 2 split the candidates.
        Sql("insert into donvi values ('01', 'Khoa A')", "insert into donvi values ('02', 'Khoa B')",
            "insert into mon values (1, 'Toán')", "insert into mon values (2, 'Lý')",
            "insert into dethi values (101, 1)", "insert into dethi values (102, 1)", "insert into dethi values (201, 2)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('1', '000001', 'Lê', 'An', '01', 1)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('2', '000002', 'Trần', 'Bình', '01', 2)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('3', '000003', 'Võ', 'Cúc', '02', 1)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('4', '000004', 'Hà', 'Dũng', null, 2)")
        ' Each answer is a letter followed by its points, so "B3" is answer B worth 3.
        Key(101, "A1", "B3") : Key(102, "C1", "D1") : Key(201, "A1", "B1")
        ' sbd and made are SQL literals, either quoted text or null for a sheet with no value.
        Sheet("s1.jpg", "'000001'", "101", "1", "A", "B")
        Sheet("s2.jpg", "'000002'", "201", "2- OK", "A", "C")
        Sheet("s3.jpg", "'000003'", "102", "1", "C", "A")
        Sheet("s4.jpg", "'000004'", "101", "1", "B", "B")
        Sheet("s5.jpg", "'000001'", "201", "2- OK", "A", "B")
        Sheet("u1.jpg", "null", "null", "0")
        Sheet("u2.jpg", "null", "201", "1", "A", "")
        Sheet("u3.jpg", "'000003'", "102", "0-Chấm lại")
        Return main
    End Function

    Private Sub Key(ByVal made As Integer, ByVal ParamArray ans() As String)
        Sql($"insert into thongtindapan (filename, made, socaucuaphieu, trangthai) values ('k{made}.jpg', {made}, {ans.Length}, 1)")
        For i As Integer = 0 To ans.Length - 1
            ' ans(i)(0) is the letter, and Substring(1) is the points, written as a bare number.
            Sql($"insert into chitietdapan values ('k{made}.jpg', {i + 1}, '{ans(i)(0)}', {ans(i).Substring(1)})")
        Next
    End Sub

    Private Sub Sheet(ByVal file As String, ByVal sbd As String, ByVal made As String, ByVal tt As String, ByVal ParamArray ans() As String)
        ' Each sheet gets its own nhatky so that log rows can be told apart.
        Sql($"insert into bailam (filename, sbd, made, socaucuaphieu, trangthai, nhatky) values ('{file}', {sbd}, {made}, {ans.Length}, '{tt}', 'nk {file}')")
        For i As Integer = 0 To ans.Length - 1
            ' The sheet's mafile is looked up by filename, so filenames must stay unique.
            Sql($"insert into chitietbailam values ((select mafile from bailam where filename = '{file}'), {i + 1}, '{ans(i)}')")
        Next
    End Sub

    Private Function Report(ByVal viewer As CrystalReportViewer) As ReportDocument
        Return viewer.ReportSource
    End Function

    ' The report's shown rows as "value:count" (or first two columns), joined.
    Private Function Shown(ByVal viewer As CrystalReportViewer) As String
        Return String.Join(", ", Report(viewer).Shown().Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)))
    End Function

    ' The program's open form of that type (its default instance, which the program's code reads).
    Private Function Open(Of T As Form)() As T
        ' Last picks the newest instance when an earlier one of the same type is still open.
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Function Opened(Of T As Form)() As Boolean
        ' Only visible forms count, so a form the program refused to show reads as not opened.
        Return Application.OpenForms.OfType(Of T).Any(Function(f) f.Visible)
    End Function

    ' The grid's rows, the given columns of each joined by ":".
    Private Function Cells(ByVal grid As DataGridView, ByVal ParamArray cols() As Integer) As String()
        ' Convert.ToString gives "" for an empty cell, as in "u1.jpg::0".
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(":", cols.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToArray()
    End Function

    <Fact>
    Public Sub ScoresAreListedByUnitSbdAndExamCodeAndRefusedOnKeyErrors()
        Dim main As AutoMark.Main = Start()
        Using boxes As New MessageBoxes()
            main.XEMDIEM.PerformClick()
            Application.DoEvents()
            Dim f As xemkqtracnghiem = Open(Of xemkqtracnghiem)()
            Assert.Equal({"Khoa A", "Khoa B", "Tất cả các đơn vị"}, f.List1.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
            ' Khoa A's sheets come first, with the SBD in column 0 and the exam code in column 5.
            Assert.Equal({"000001:101", "000001:201", "000002:201"}, Cells(f.DataGridView1, 0, 5))
            f.TextBox1.Text = "000001" : f.TextBox2.Text = "201"
            f.CommanButton1.PerformClick()
            ' s5 has A and B right on key 201, 2 of 2 points, so column 8 shows 10.
            Assert.Equal({"000001:201:10"}, Cells(f.DataGridView1, 0, 5, 8))
            f.List1.SelectedIndex = 2
            ' There are six marked sheets, s1 to s5 and u2; u1 and u3 are not marked.
            Assert.Equal(6, f.DataGridView1.Rows.Count)
            f.TextBox2.Text = "101"
            f.CommanButton1.PerformClick()
            ' Both sheets on key 101 appear. s1 is right on both for 4 of 4 points, giving 10; s4
            ' is right only on B, 3 of 4, giving 7.5.
            Assert.Equal({"000001:10", "000004:7.5"}, Cells(f.DataGridView1, 0, 8))
            Assert.Empty(boxes.Texts)
            f.Close()

            ' With a blank key answer the results screen refuses to open, and its message names
            ' key 102.
            Sql("update chitietdapan set phuongan = '' where filename = 'k102.jpg' and sttcau = 2")
            main.XEMDIEM.PerformClick()
            Application.DoEvents()
            Assert.Equal("Lỗi trong các đáp án: 102. Xin kiểm tra cẩn thận các đáp án.", boxes.All)
            Assert.False(Opened(Of xemkqtracnghiem)())
        End Using
    End Sub

    <Fact>
    Public Sub ScoreDistributionAndSummaryMatchTheSheets()
        Dim main As AutoMark.Main = Start()
        Using boxes As New MessageBoxes()
            main.TKDIEM.PerformClick()
            Application.DoEvents()
            Dim f As tkPhodiem = Open(Of tkPhodiem)()
            f.List3.SelectedIndex = f.List3.Items.IndexOf("Tất cả các đơn vị")
            f.Command1.PerformClick()
            Application.DoEvents()
            ' These are the scores of all six sheets: 10 from s1 and s5, 5 from s2, s3 and u2, and
            ' 7.5 from s4.
            Assert.Equal("10:2, 5:3, 7.5:1", Shown(Open(Of RptTkPhodiem)().CrystalReportViewer1))
            f.Command3.PerformClick()
            Application.DoEvents()
            Dim t As DataTable = Report(Open(Of Rpt_Tk_tonghop)().CrystalReportViewer1).Shown()
            ' There is one row per unit and subject: 01 Toán (s1), 01 Lý (s2, s5), 02 Toán (s3),
            ' no unit Toán (s4) and no unit Lý (u2), holding 6 sheets in all.
            Assert.Equal(5, t.Rows.Count)
            Assert.Equal(6, t.Rows.Cast(Of DataRow).Sum(Function(r) CInt(r("sobai"))))
            Open(Of RptTkPhodiem)().Close() : Open(Of Rpt_Tk_tonghop)().Close()

            ' The statistics by class, on the same choices: its report, both captions, counts per class.
            Sql("update thisinh set lop = 'K1' where madv = '01'")
            AutoMark.My.MyProject.Forms.Rpt_TK_theolop.Show()
            Application.DoEvents()
            Dim lop As ReportDocument = Report(Open(Of Rpt_TK_theolop)().CrystalReportViewer1)
            Assert.Equal("THỐNG KÊ KẾT QUẢ THI THEO LỚP", lop.Title)
            Assert.Equal({"[cho mọi môn]", "Tất cả các đơn vị"}, lop.Parameters.Values.Cast(Of String).ToArray())
            ' K1 holds s1, s2 and s5, and the other three marked sheets have no class.
            Assert.Equal(":3, K1:3", Shown(Open(Of Rpt_TK_theolop)().CrystalReportViewer1))
            Open(Of Rpt_TK_theolop)().Close()

            f.List3.SelectedIndex = f.List3.Items.IndexOf("Khoa A")
            f.List1.SelectedIndex = f.List1.Items.IndexOf("Lý")
            f.Command1.PerformClick()
            f.Command3.PerformClick()
            Application.DoEvents()
            Assert.Equal("10:1, 5:1", Shown(Open(Of RptTkPhodiem)().CrystalReportViewer1))
            Dim r0 As DataRow = Report(Open(Of Rpt_Tk_tonghop)().CrystalReportViewer1).Shown().Rows.Cast(Of DataRow).Single()
            ' Khoa A in Lý leaves s2 (5) and s5 (10), so the average is (5 + 10) / 2 = 7.5, the
            ' highest 10 and the lowest 5.
            Assert.Equal({"01", "2", "2", "7.5", "10", "5"}, {r0("madv"), r0("mamon"), r0("sobai"), r0("diemtb"), r0("diemcao"), r0("diemthap")}.Select(Function(o) Convert.ToString(o)).ToArray())
            Assert.Empty(boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub CandidatesPerSubjectAndPerExamCodeByUnit()
        Dim main As AutoMark.Main = Start()
        Using boxes As New MessageBoxes()
            main.TKMON.PerformClick()
            Application.DoEvents()
            Dim f As Para_ChonDvThongke = Open(Of Para_ChonDvThongke)()
            Assert.Equal({"Không thuộc đơn vị nào", "Khoa A", "Khoa B", "Tất cả các đơn vị"}, f.List1.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
            Dim perUnit As New List(Of String)
            For i As Integer = 0 To 3
                f.List1.SelectedIndex = i
                f.Command1.PerformClick()
                Application.DoEvents()
                ' List2 shows the chosen unit's code (empty for no unit, TC for all), and the
                ' report's first parameter shows its name.
                perUnit.Add(f.List2.Text & "=" & Report(Open(Of RptInsotsMon)().CrystalReportViewer1).Parameters(0) & " " & Shown(Open(Of RptInsotsMon)().CrystalReportViewer1))
                Open(Of RptInsotsMon)().Close()
            Next
            ' Counts are sheets per subject. Khoa A has s1 on Toán and s2 and s5 on Lý; no unit
            ' has s4 on Toán and u2 on Lý.
            Assert.Equal({"=Không thuộc đơn vị nào Lý:1, Toán:1", "01=Khoa A Lý:2, Toán:1", "02=Khoa B Toán:1", "TC=Tất cả các đơn vị Lý:3, Toán:3"}, perUnit.ToArray())
            f.Close()

            main.TKDETHI.PerformClick()
            Application.DoEvents()
            f = Open(Of Para_ChonDvThongke)()
            f.List1.SelectedIndex = 3
            f.Command1.PerformClick()
            Application.DoEvents()
            ' Key 101 has s1 and s4, 102 has s3, and 201 has s2, s5 and u2.
            Assert.Equal("101:2, 102:1, 201:3", Shown(Open(Of RptInsotsMade)().CrystalReportViewer1))
            Open(Of RptInsotsMade)().Close()
            f.List1.SelectedIndex = 2
            f.Command1.PerformClick()
            Application.DoEvents()
            Assert.Equal("102:1", Shown(Open(Of RptInsotsMade)().CrystalReportViewer1))
            Assert.Empty(boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub LogListsUnmarkedAndProblemSheetsPrintsThemOrSaysThereIsNone()
        Dim main As AutoMark.Main = Start()
        Using boxes As New MessageBoxes()
            main.CHUACHAM.PerformClick()
            Application.DoEvents()
            ' u1 and u3 are unmarked. u2 is listed with status 1 because it has no SBD, while s1,
            ' s3 and s4 with that same status are not listed.
            Assert.Equal({"u1.jpg::0", "u2.jpg::1", "u3.jpg:000003:0-Chấm lại"}, Cells(Open(Of xemLogfile)().DataGridView1, 0, 1, 3))
            Open(Of xemLogfile)().Command1.PerformClick()
            Application.DoEvents()
            Dim t As DataTable = Report(Open(Of RptInlogfile)().CrystalReportViewer1).Shown()
            Assert.Equal({"u1.jpg", "u2.jpg", "u3.jpg"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("filename"))).ToArray())
            Open(Of RptInlogfile)().Close() : Open(Of xemLogfile)().Close()

            Sql("delete from bailam where filename like 'u%'")
            ' XEMLOG opens the same log screen as CHUACHAM; without the u sheets it lists nothing,
            ' and printing is refused with no report.
            main.XEMLOG.PerformClick()
            Application.DoEvents()
            Assert.Equal(0, Open(Of xemLogfile)().DataGridView1.Rows.Count)
            Open(Of xemLogfile)().Command1.PerformClick()
            Application.DoEvents()
            ' Under Mono the viewer's Load comes again while the box is open, so the box can show twice.
            Assert.Equal({"Không có dữ liệu để in"}, boxes.Texts.Distinct().ToArray())
            Assert.False(Opened(Of RptInlogfile)())
        End Using
    End Sub
End Class

' Printing, statistics and result screens: the result reports and the Excel exports, run from Main's menus.
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' Each test seeds results through StartWithResults, then drives a Main menu form. It compares
''' either the report viewer's heading and rows or the rows of the file an export writes.
''' </summary>
Public Class ResultTests
    ' Two units, two subjects, two rooms; four analyzed sheets with keys and one not yet analyzed.
    Private Function StartWithResults() As AutoMark.Main
        Dim main As AutoMark.Main = StartProgram()
        ' Against keys 101 (A,B) and 201 (C,C), sheet 1 gets both right. Sheet 2 gets one right
        ' and one blank, sheet 3 has a double mark CD and one right, and sheet 4 has C right and D
        ' wrong. Sheet 5 has no sbd and is still '0'.
        Sql("insert into donvi values ('01', 'Trường A')", "insert into donvi values ('02', 'Trường B')",
            "insert into mon values (1, 'Toán')", "insert into mon values (2, 'Lý')",
            "insert into dethi values (101, 1)", "insert into dethi values (201, 2)",
            "insert into thisinh values ('SV1', '000001', 'Nguyễn Văn', 'An', '01/01/2005', 'Huế', '10A', '01', 1)",
            "insert into thisinh values ('SV2', '000002', 'Trần Thị', 'Bình', '02/02/2005', 'Huế', '10B', '01', 2)",
            "insert into thisinh values ('SV3', '000003', 'Lê', 'Cường', '03/03/2005', 'Huế', '10A', '02', 1)",
            "insert into thongtindapan values ('k101.jpg', 101, 2, 1, 'k101.jpg', '')",
            "insert into thongtindapan values ('k201.jpg', 201, 2, 1, 'k201.jpg', '')",
            "insert into chitietdapan values ('k101.jpg', 1, 'A', 1), ('k101.jpg', 2, 'B', 1), ('k201.jpg', 1, 'C', 1), ('k201.jpg', 2, 'C', 1)",
            "insert into bailam values (1, 's1.jpg', '000001', 101, 2, '2- OK', 's1.jpg', 'Đã duyệt')",
            "insert into bailam values (2, 's2.jpg', '000002', 101, 2, '1', 's2.jpg', 'Câu 2 bỏ trống')",
            "insert into bailam values (3, 's3.jpg', '000003', 101, 2, '1', 's3.jpg', 'Câu 1 tô nhiều')",
            "insert into bailam values (4, 's4.jpg', '000001', 201, 2, '1', 's4.jpg', 'Đã chấm')",
            "insert into bailam (filename, trangthai) values ('s5.jpg', '0')",
            "insert into chitietbailam values (1, 1, 'A'), (1, 2, 'B'), (2, 1, 'A'), (2, 2, ''), (3, 1, 'CD'), (3, 2, 'B'), (4, 1, 'C'), (4, 2, 'D')")
        Return main
    End Function

    ' What a report viewer shows: its heading lines, then the sbd of each row in order.
    Private Function Shown(ByVal viewer As CrystalReportViewer) As String
        Dim rows As New List(Of String)
        ' The grid and the heading are looked up among the viewer's direct children only.
        ' Convert.ToString turns an empty cell into "".
        For Each r As DataGridViewRow In CType(viewer.Controls.Find("grid", False)(0), DataGridView).Rows
            rows.Add(Convert.ToString(r.Cells("sbd").Value))
        Next
        ' The heading's lines become |-separated, followed by the sbds joined with spaces.
        Return viewer.Controls.Find("heading", False)(0).Text.Replace(Environment.NewLine, "|") & "|" & String.Join(" ", rows)
    End Function

    ' Clicks, then returns the title and the data rows (row 5 on) of the workbook it wrote.
    Private Function Workbook(ByVal button As Object) As String()
        ' Console output is captured because the export writes a line giving the path of the file
        ' it wrote.
        Dim out As New StringWriter(), saved As TextWriter = Console.Out
        Console.SetOut(out)
        Try
            button.PerformClick()
            Application.DoEvents()
        Finally
            ' The console is restored even if the click throws, so later output is not lost.
            Console.SetOut(saved)
        End Try
        ' Single requires exactly one "Excel: " line, and Substring(7) drops that seven-character
        ' prefix to leave the path.
        Dim csv As String = out.ToString().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Single(Function(l) l.StartsWith("Excel: ")).Substring(7)
        Dim lines As String() = File.ReadAllLines(csv)
        Return {lines(1).Trim(","c)}.Concat(lines.Skip(4)).ToArray()
    End Function

    <Fact>
    Public Sub ResultsBySbdAndClassShowTheirRowsOrSayThereAreNone()
        StartWithResults().INSBD.PerformClick()
        Dim f As inkqtheoSbd = AutoMark.My.MyProject.Forms.inkqtheoSbd
        f.Text1.Text = "Kỳ thi HK1" : f.Text2.Text = "Huế" : f.Text3.Text = "01/06/2025" : f.Text4.Text = "Nhóm 1"
        f.List1.SelectedIndex = 1 ' Toán
        f.List2.SelectedIndex = 0 ' Trường A
        ' Toán with Trường A gives 000001 and 000002; 000003 is in Trường B.
        f.Command1.PerformClick()
        Application.DoEvents()
        Assert.Equal("KẾT QUẢ THI TRẮC NGHIỆM THEO SỐ BÁO DANH|Kỳ thi HK1|Huế|01/06/2025|Môn: Toán|Nhóm 1|000001 000002",
                     Shown(AutoMark.My.MyProject.Forms.RptInKetquatheoSbd.CrystalReportViewer1))
        f.List1.SelectedIndex = 0 ' all subjects
        f.List2.SelectedIndex = 2 ' all units
        f.Command2.PerformClick()
        Application.DoEvents()
        ' All subjects and all units give 000001 twice (Toán and Lý). The order 000001, 000001,
        ' 000003, 000002 follows the classes 10A, 10A, 10A and 10B.
        Assert.Equal("KẾT QUẢ THI TRẮC NGHIỆM THEO LỚP|Kỳ thi HK1|Huế|01/06/2025|Tất cả các môn|Nhóm 1|000001 000001 000003 000002",
                     Shown(AutoMark.My.MyProject.Forms.Rpt_InketquatheoLop.CrystalReportViewer1))
        ' The reports are closed so the final check sees only what the empty case opens.
        AutoMark.My.MyProject.Forms.RptInKetquatheoSbd.Close()
        AutoMark.My.MyProject.Forms.Rpt_InketquatheoLop.Close()
        ' Only 000001 of Trường A sat Lý, so Trường B has no rows for either button.
        f.List1.SelectedIndex = 2 ' Lý, which nobody of Trường B sat
        f.List2.SelectedIndex = 1
        Using boxes As New MessageBoxes()
            f.Command1.PerformClick()
            Application.DoEvents()
            f.Command2.PerformClick()
            Application.DoEvents()
            ' Both buttons raise the same message, so Distinct reduces the list to one text.
            Assert.Equal({"Không có dữ liệu để in"}, boxes.Texts.Distinct())
        End Using
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name.StartsWith("Rpt") AndAlso x.Visible))
    End Sub

    <Fact>
    Public Sub ResultsByRoomAndSubjectFilterRoomOrSayThereAreNone()
        StartWithResults().KQPM.PerformClick()
        Dim f As inkqtheophongmon = AutoMark.My.MyProject.Forms.inkqtheophongmon
        f.Text1.Text = "Kỳ thi HK1" : f.Text2.Text = "Sở GD" : f.Text3.Text = "Huế" : f.Text4.Text = "2025"
        f.List4.SelectedIndex = 0 ' Toán
        f.List6.SelectedIndex = 0 ' Trường A
        f.Command1.PerformClick()
        Application.DoEvents()
        ' With no room picked, both rooms appear: 000001 is in room 1 and 000002 in room 2.
        Assert.Equal("KẾT QUẢ THI THEO PHÒNG VÀ MÔN THI|Kỳ thi HK1|Sở GD|Huế|2025|2|000001 000002",
                     Shown(AutoMark.My.MyProject.Forms.RptInkqtheophongmon.CrystalReportViewer1))
        AutoMark.My.MyProject.Forms.RptInkqtheophongmon.Close()
        ' Picking room 2 keeps only 000002.
        f.List3.SelectedItem = "2"
        f.Command1.PerformClick()
        Application.DoEvents()
        Assert.EndsWith("|000002", Shown(AutoMark.My.MyProject.Forms.RptInkqtheophongmon.CrystalReportViewer1))
        AutoMark.My.MyProject.Forms.RptInkqtheophongmon.Close()
        ' This choice has no printable rows, so the report should not stay visible.
        f.List4.SelectedItem = "Bài không có môn"
        Using boxes As New MessageBoxes()
            f.Command1.PerformClick()
            Application.DoEvents()
            Assert.Equal({"Không có dữ liệu để in"}, boxes.Texts.Distinct())
        End Using
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "RptInkqtheophongmon" AndAlso x.Visible))
    End Sub

    <Fact>
    Public Sub ExcelExportsWriteTheirRows()
        Dim main As AutoMark.Main = StartWithResults()
        main.TOEXCEL.PerformClick()
        ' Each row ends with the score and two counts: 10,2,2 for 000001 with both answers right,
        ' and 5,1,2 for the two with one right.
        Assert.Equal({"KẾT QUẢ MÔN THI: Toán", "1,000001,Nguyễn Văn,An,10,2,2", "2,000002,Trần Thị,Bình,5,1,2", "3,000003,Lê,Cường,5,1,2"},
                     Workbook(AutoMark.My.MyProject.Forms.prnExcel.Command1))
        main.INCHITIẾTBÀILÀMToolStripMenuItem.PerformClick()
        ' Each sheet's answers are joined with a comma, so CSV quotes them; "A," keeps 000002's
        ' blank second answer.
        Dim detail As String() = {"BÀI LÀM CHI TIẾT MÔN THI: Toán", "1,000001,101,10,2,2,""A,B""", "2,000002,101,5,1,2,""A,""", "3,000003,101,5,1,2,""CD,B"""}
        Assert.Equal(detail, Workbook(AutoMark.My.MyProject.Forms.PrnDetailExcel.Command1))
        ' Button1 writes the same rows as Command1.
        Assert.Equal(detail, Workbook(AutoMark.My.MyProject.Forms.PrnDetailExcel.Button1))
        ' The log lists every sheet, including waiting s5 with an empty sbd and made.
        Assert.Equal({"NHẬT KÝ CẬP NHẬT KHI CHẤM THI", "1,s1.jpg,000001,101,Đã duyệt", "2,s2.jpg,000002,101,Câu 2 bỏ trống",
                      "3,s3.jpg,000003,101,Câu 1 tô nhiều", "4,s4.jpg,000001,201,Đã chấm", "5,s5.jpg,,,"},
                     Workbook(main.INNHẬTKÝCẬPNHẬTToolStripMenuItem))
        main.TRẢLỞIĐƯỢCCHỌNToolStripMenuItem.PerformClick()
        ' Per question of 101, the counts are A, B, C, D, blank and multiple. Question 1 (A, A,
        ' CD) gives 2,0,0,0,0,1, and question 2 (B, blank, B) gives 0,2,0,0,1,0.
        Assert.Equal({"THỐNG KÊ TRẢ LỜI MÔN THI: Toán", "1,101,1,2,0,0,0,0,1", "2,101,2,0,2,0,0,1,0"},
                     Workbook(AutoMark.My.MyProject.Forms.prnTKTLExcel.Command1))
        AutoMark.My.MyProject.Forms.prnTKTLExcel.List1.SelectedIndex = 1 ' Lý
        ' Key 201 has one sheet: C on question 1 and D on question 2, so each row counts a single
        ' answer.
        Assert.Equal({"THỐNG KÊ TRẢ LỜI MÔN THI: Lý", "1,201,1,0,0,1,0,0,0", "2,201,2,0,0,0,1,0,0"},
                     Workbook(AutoMark.My.MyProject.Forms.prnTKTLExcel.Command1))
    End Sub
End Class

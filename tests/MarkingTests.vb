' Marking: scanned pages in (SCANNER, LoadAnhBaithi), the analyzer run (AutomarkAnalyzer) and the
' key checks of the CHẤM THI menu, on sheets drawn the way the analyzer stand-in reads them.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports AutoMark.DiskUtil_Module

''' <summary>
''' The tests draw sheets as JPEG files in fresh folders and load them through the menus. They run
''' the analyzer and check both the message box texts and the database rows that result.
''' </summary>
Public Class MarkingTests
    ' Draws a sheet: 40 px cells, ten a row; SBD digits in columns 0-5, made in 6-8 (row = digit);
    ' question q in row 9 + q, letters A-D in columns 0-3 (' ' leaves it blank).
    Private Shared Sub Ve(ByVal tenfile As String, ByVal sbd As String, ByVal made As String, ByVal traloi As String)
        Const o As Integer = 40
        ' The height leaves ten digit rows plus one row per answer; "ABCD" gives 400 by 560
        ' pixels.
        Using bmp As New Bitmap(10 * o, (10 + traloi.Length) * o), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            For i As Integer = 0 To sbd.Length - 1
                ' Digit d in position i fills column i, row d; for "000001", columns 0 to 4 are
                ' filled in row 0 and column 5 in row 1.
                g.FillRectangle(Brushes.Black, i * o, CInt(Val(sbd(i))) * o, o, o)
            Next
            For j As Integer = 0 To made.Length - 1
                ' For made "101", column 6 row 1, column 7 row 0 and column 8 row 1 are filled.
                g.FillRectangle(Brushes.Black, (6 + j) * o, CInt(Val(made(j))) * o, o, o)
            Next
            For q As Integer = 1 To traloi.Length
                ' Asc minus 65 maps A to column 0 and D to column 3, and question 1 lands in row
                ' 10.
                If traloi(q - 1) <> " "c Then g.FillRectangle(Brushes.Black, (Asc(traloi(q - 1)) - 65) * o, (9 + q) * o, o, o)
            Next
            bmp.Save(tenfile, ImageFormat.Jpeg)
        End Using
    End Sub

    ' A fresh folder under the program folder: empty, or with two keys (loai "DA": made 101, 102) or two
    ' sheets (loai "BL": 000001 on 101 with 3 of 4 right, 000002 on 102 all right).
    Private Shared Function ThuMuc(ByVal ten As String, Optional ByVal loai As String = "") As String
        Dim d As String = Path.Combine(Folder, "anh", ten)
        ' Clearing a folder left by an earlier run keeps the load and scan counts starting from
        ' exactly the files drawn here.
        If Directory.Exists(d) Then Directory.Delete(d, True)
        Directory.CreateDirectory(d)
        If loai = "DA" Then
            ' Keys get an empty sbd, so no SBD cells are drawn on them.
            Ve(Path.Combine(d, "k101.jpg"), "", "101", "ABCD")
            Ve(Path.Combine(d, "k102.jpg"), "", "102", "DCBA")
        ElseIf loai = "BL" Then
            ' Against key 101 (ABCD), s1's ABCA gets 3 of 4 right, which scores 7.5, as asserted
            ' later.
            Ve(Path.Combine(d, "s1.jpg"), "000001", "101", "ABCA")
            Ve(Path.Combine(d, "s2.jpg"), "000002", "102", "DCBA")
        End If
        Return d
    End Function

    ' The form a menu click opened.
    Private Shared Function Open(Of T As Form)() As T
        Application.DoEvents()
        ' Last picks the most recently opened form of that type, since an earlier one may still be
        ' open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Drives a form's folder box and action button; returns the message boxes' texts.
    Private Shared Function Chay(ByVal f As Object, ByVal thumuc As String) As String
        ' f is late bound, so any form with Text1 and Command1 works, whether SCANNER or
        ' LoadAnhBaithi.
        f.Text1.Text = thumuc
        Using boxes As New MessageBoxes()
            ' The click runs inside the Using block, so boxes raised during it are answered and
            ' recorded before the timer stops.
            f.Command1.PerformClick()
            Return boxes.All
        End Using
    End Function

    Private Shared Function Nap(ByVal main As AutoMark.Main, ByVal thumuc As String, ByVal baithi As Boolean) As String
        ' LOADBT loads sheets and DOCDA loads keys; both open LoadAnhBaithi, which Open then
        ' finds.
        If baithi Then main.LOADBT.PerformClick() Else main.DOCDA.PerformClick()
        Return Chay(Open(Of AutoMark.LoadAnhBaithi)(), thumuc)
    End Function

    Private Shared Function Dem(ByVal sql As String) As Object
        Dim rs As New ADODB.Recordset
        rs.Open(sql, AutoMark.Module_Connect.cn)
        ' This returns the first column of the first row. Counts come back as Long (hence 2L), and
        ' text columns come back as strings.
        Dem = rs.Fields(0).Value
        rs.Close()
    End Function

    ' Runs "Phân tích ảnh" from CHẤM BÀI TỰ ĐỘNG; answers each box in turn.
    Private Shared Function Cham(ByVal main As AutoMark.Main, ByVal lai As Boolean, ByVal ParamArray tl() As DialogResult) As String
        main.CHAM.PerformClick()
        Dim f As AutoMark.AutomarkAnalyzer = Open(Of AutoMark.AutomarkAnalyzer)()
        ' Xvfb has no window manager to activate the shown form; Activated enables Command4.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        ' Both boxes checked asks to clear the keys and the sheets, which raises the two Yes/No
        ' boxes answered by tl.
        f.CheckBox1.Checked = lai
        f.CheckBox2.Checked = lai
        ' Boxes take the answers in tl in order and get OK once tl runs out.
        Using boxes As New MessageBoxes(tl)
            f.Command4.PerformClick()
            Return boxes.All
        End Using
    End Function

    <Fact>
    Public Sub ScannedPagesAreLoadedAsSheetsAndKeysOnce()
        Dim main As AutoMark.Main = StartProgram()
        Dim quetDa As String = ThuMuc("quet_da"), quetBl As String = ThuMuc("quet_bl")
        ' The scanner reads its pages from the folder named by this variable, here holding the two
        ' key images.
        Environment.SetEnvironmentVariable("AUTOMARK_SCANNER_FEED", ThuMuc("khay_da", "DA"))
        ' NỐI MÁY SCAN is hidden and disabled in Main's designer: run its handler.
        main.QUET_Click(main.QUET, EventArgs.Empty)
        ' The folder passed to Chay is where the scanned pages are written.
        Assert.Contains("Đã quét 2 trang", Chay(Open(Of AutoMark.SCANNER)(), quetDa))
        Environment.SetEnvironmentVariable("AUTOMARK_SCANNER_FEED", ThuMuc("khay_bl", "BL"))
        Assert.Contains("Đã quét 2 trang", Chay(Open(Of AutoMark.SCANNER)(), quetBl))
        ' A second scan from the same feed adds nothing, and the folder then holds exactly
        ' trang0001 and trang0002.
        Assert.Contains("Đã quét 0 trang", Chay(Open(Of AutoMark.SCANNER)(), quetBl))
        Assert.Equal(New String() {"trang0001.jpg", "trang0002.jpg"}, Directory.GetFiles(quetBl).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())

        Assert.Contains("Đã nạp 2 ảnh bài thi", Nap(main, quetBl, True))
        Assert.Contains("Đã nạp 2 ảnh đáp án", Nap(main, quetDa, False))
        ' Loading an already-loaded folder again reports 0, so files are loaded once.
        Assert.Contains("Đã nạp 0 ảnh bài thi", Nap(main, quetBl, True))
        Assert.Contains("Đã nạp 0 ảnh đáp án", Nap(main, quetDa, False))
        ' New sheets wait with text '0' and new keys with integer 0.
        Assert.Equal(2L, Dem("select count(*) from bailam where trangthai = '0'"))
        Assert.Equal(2L, Dem("select count(*) from thongtindapan where trangthai = 0"))
        ' The stored filename is the full path, not just the file name.
        Assert.Equal(Path.Combine(quetBl, "trang0001.jpg"), Dem("select min(filename) from bailam"))
    End Sub

    <Fact>
    Public Sub AnalyzerMarksWaitingSheetsResetsOnRequestAndStopsWhenTrialIsUsedUp()
        Dim main As AutoMark.Main = StartProgram()
        ' Keys are loaded before sheets so that the run has keys to mark against.
        Nap(main, ThuMuc("cham_da", "DA"), False)
        Nap(main, ThuMuc("cham_bl", "BL"), True)
        ' The subquery sorts by sbd so the joined string has a fixed order.
        Dim diem As String = "select group_concat(sbd || ':' || made || ':' || diem, ' ') from (select * from ketquatonghop order by sbd)"

        ' A template whose thresholds lie below the sliders' ranges takes their lowest settings.
        Sql("insert into formAutomark values ('AM00', 'Mẫu nhạt', 100, 0.5)")
        main.CHAM.PerformClick()
        Dim f As AutoMark.AutomarkAnalyzer = Open(Of AutoMark.AutomarkAnalyzer)()
        f.ComboBox1.SelectedItem = "AM00"
        Assert.Equal("140 60", f.Text5.Text & " " & f.Text6.Text)
        ' The next runs use the AM10 template, not the low one.
        f.ComboBox1.SelectedItem = "AM10"

        ' The run reports 10 runs left, and afterwards the counter reads 9.
        Assert.Contains("số lần còn lại: 10", Cham(main, False))
        Assert.Equal(9, getSoLanDung(tenfileSys))
        ' 000001 on 101 gets 3 of 4 right (7.5); 000002 on 102 matches DCBA fully (10.0).
        Assert.Equal("000001:101:7.5 000002:102:10.0", Dem(diem))

        ' A wrong key answer and a wrong sheet answer: a plain run leaves them, the two boxes read again.
        Sql("update chitietdapan set phuongan = 'A' where sttcau = 4 and filename like '%k101.jpg'",
            "update chitietbailam set phuongan = 'A' where sttcau = 1 and mafile = (select mafile from bailam where sbd = '000002')")
        ' A plain run rescores from the stored answers, so the edited rows give the swapped scores
        ' 10.0 and 7.5.
        Cham(main, False)
        Assert.Equal("000001:101:10.0 000002:102:7.5", Dem(diem))
        ' Both Yes answers clear the stored keys and sheets, so the images are read again and the
        ' original scores return. The two runs since the count of 9 bring the counter to 7.
        Assert.Contains("Bạn muốn xóa các đáp án đang có? | Bạn muốn xóa tất cả các bài làm đang có?", Cham(main, True, DialogResult.Yes, DialogResult.Yes))
        Assert.Equal("000001:101:7.5 000002:102:10.0", Dem(diem))
        Assert.Equal(7, getSoLanDung(tenfileSys))

        ' No runs left: refused, the waiting sheet is not analyzed.
        While getSoLanDung(tenfileSys) > 0
            ' Each call lowers the counter until no runs are left.
            checkSoLanDung(tenfileSys)
        End While
        ' Setting the sheet back to '0' makes it wait again, so a refused run can be seen to leave
        ' it unread.
        Sql("update bailam set trangthai = '0' where sbd = '000001'")
        Assert.Contains("Đã hết số lần dùng thử", Cham(main, False))
        Assert.Equal("0", Dem("select trangthai from bailam where sbd = '000001'"))
    End Sub

    <Fact>
    Public Sub TrialRunMarksAllKeysButTwoSheetsAndTheRestOnTheNextRun()
        Dim main As AutoMark.Main = StartProgram()
        Dim da As String = ThuMuc("thu_da", "DA"), bl As String = ThuMuc("thu_bl", "BL")
        ' The extra key 103 and sheet s3 give three keys and three sheets.
        Ve(Path.Combine(da, "k103.jpg"), "", "103", "AAAA")
        Ve(Path.Combine(bl, "s3.jpg"), "000003", "101", "ABCD")
        Nap(main, da, False)
        Nap(main, bl, True)
        Cham(main, False)
        ' After one run all three keys are marked, but one sheet is still waiting.
        Assert.Equal(3L, Dem("select count(*) from thongtindapan where trangthai = 1"))
        Assert.Equal(1L, Dem("select count(*) from bailam where trangthai = '0'"))
        Cham(main, False)
        ' The next run marks the remaining sheet.
        Assert.Equal(0L, Dem("select count(*) from bailam where trangthai = '0'"))
    End Sub

    <Fact>
    Public Sub KeyCheckNamesWhatIsMissingAndSheetsWithoutKeyGoBackForMarking()
        Dim main As AutoMark.Main = StartProgram()
        ' Key 102 has a blank answer and no dethi row. Sheet 2 uses made 103, which has neither a
        ' key nor a dethi row; sheet 1 on 101 is complete.
        Sql("insert into mon values (1, 'Toán')", "insert into dethi values (101, 1)",
            "insert into thongtindapan (filename, made, trangthai) values ('k101.jpg', 101, 1)",
            "insert into thongtindapan (filename, made, trangthai) values ('k102.jpg', 102, 1)",
            "insert into chitietdapan values ('k101.jpg', 1, 'A', 1)", "insert into chitietdapan values ('k102.jpg', 1, '', 1)",
            "insert into bailam (mafile, filename, sbd, made, trangthai) values (1, 's1.jpg', '000001', 101, '1')",
            "insert into bailam (mafile, filename, sbd, made, trangthai) values (2, 's3.jpg', '000003', 103, '1')",
            "insert into chitietbailam values (1, 1, 'A')", "insert into chitietbailam values (2, 1, 'B')")
        Using boxes As New MessageBoxes()
            main.AUTOCHECK.PerformClick()
            ' 102 and 103 lack dethi rows, only 103 lacks a key, and key 102 is reported for its
            ' blank answer. The double space after the colons is part of the expected text.
            Assert.Equal("Không có thông tin của các đề thi:  102 103 | Không có đáp án cho các mã đề:  103 | " &
                         "Lỗi trong các đáp án: 102 . Xin kiểm tra cẩn thận các đáp án.", boxes.All)
        End Using

        ' The first box gets No, so nothing changes; the second click gets Yes.
        Using boxes As New MessageBoxes(DialogResult.No, DialogResult.Yes)
            main.XOABLKHGDA.PerformClick()
            ' Both detail rows are still there after the No.
            Assert.Equal(2L, Dem("select count(*) from chitietbailam"))
            main.XOABLKHGDA.PerformClick()
        End Using
        ' Only the sheet whose made has no key is set back to '0' and loses its answers; sheet 1
        ' is untouched.
        Assert.Equal("0", Dem("select trangthai from bailam where mafile = 2"))
        Assert.Equal(0L, Dem("select count(*) from chitietbailam where mafile = 2"))
        Assert.Equal("1", Dem("select trangthai from bailam where mafile = 1"))
        Assert.Equal(1L, Dem("select count(*) from chitietbailam where mafile = 1"))

        ' Adding the dethi rows and filling key 102's blank answer leaves nothing for the check to
        ' report.
        Sql("insert into dethi values (102, 1)", "insert into dethi values (103, 1)", "update chitietdapan set phuongan = 'C' where filename = 'k102.jpg'")
        Using boxes As New MessageBoxes()
            main.AUTOCHECK.PerformClick()
            Assert.Equal("Các đáp án đã có đầy đủ", boxes.All)
        End Using
    End Sub
End Class

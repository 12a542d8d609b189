' Data entry through the program's menus: units, candidates, subjects, exam papers, numbering.
Imports AutoMark.Module_Connect

''' <summary>
''' Tests that drive the program's data-entry forms by setting their fields and clicking their
''' buttons, then compare database rows, list contents and the message texts shown against expected
''' values. Each test starts the program with StartProgram, seeds tables with Sql, opens a form from
''' a main-menu item and reaches it through My.MyProject.Forms. Rows flattens a query so a whole
''' table can be checked with one string comparison. The order of clicks in each test matters,
''' because later assertions depend on the rows that earlier clicks left behind.
''' </summary>
Public Class DataEntryTests

    ' The rows of a query, fields joined by ":" and rows by " ".
    Private Function Rows(ByVal query As String) As String
        Dim rs As New ADODB.Recordset, s As New List(Of String)
        rs.Open(query, cn)
        Do While Not rs.EOF
            Dim f As New List(Of String)
            For i As Integer = 0 To rs.Fields.Count - 1
                ' Appending "" turns each field value into a String for the join, so a row such as
                ' (01, Khoa A) reads "01:Khoa A".
                f.Add(rs.Fields(i).Value & "")
            Next
            s.Add(String.Join(":", f))
            rs.MoveNext()
        Loop
        rs.Close()
        Return String.Join(" ", s)
    End Function

    <Fact>
    Public Sub UnitsAreAddedRenamedCheckedAndKeptWhileUsed()
        Dim main As AutoMark.Main = StartProgram()
        ' Unit 02 has a candidate from the start, so deleting 02 later must be refused, while 01,
        ' which has no candidate, can be deleted.
        Sql("insert into donvi values ('02', 'Khoa B')", "insert into thisinh (masv, holot, ten, madv) values ('SV000001', 'Le', 'An', '02')")
        main.DV.PerformClick()
        Dim f As AutoMark.capnhatdv = AutoMark.My.MyProject.Forms.capnhatdv
        Using boxes As New MessageBoxes(DialogResult.Yes)
            ' The list shows unit names rather than codes, so the new unit's name is its first
            ' item.
            f.Text1.Text = "01" : f.Text2.Text = "Khoa A" : f.Command1.PerformClick()
            Assert.Equal("Khoa A", f.List1.Items(0))
            ' Saving code 01 again with another name is an update of the same unit; it raises the
            ' confirmation text, and the later rows show the new name kept.
            f.Text2.Text = "Khoa Toán" : f.Command1.PerformClick()
            ' Each of these codes is expected to be refused with the same two-digit message, which
            ' therefore appears three times in the texts, and none of them adds a row.
            For Each code As String In {"1", "AB", "00"}
                f.Text1.Text = code : f.Command1.PerformClick()
            Next
            Assert.Equal("01:Khoa Toán 02:Khoa B", Rows("select madv, tendv from donvi order by madv"))
            ' Index 1 is Khoa B (02), whose delete is refused because of its candidate; index 0 is
            ' Khoa Toán (01), which is removed from the table and the list.
            f.List1.SelectedIndex = 1 : f.Command2.PerformClick()
            f.List1.SelectedIndex = 0 : f.Command2.PerformClick()
            Assert.Equal("02:Khoa B", Rows("select madv, tendv from donvi"))
            Assert.Equal(New String() {"Khoa B"}, f.List1.Items.Cast(Of String)().ToArray())
            Dim bad As String = "Mã đơn vị phải gồm 2 chữ số"
            ' Texts are listed in the order the clicks raised them: the update confirmation, the
            ' three code refusals, then the delete refusal; the plain add and the successful
            ' delete add no text.
            Assert.Equal(New String() {"Cập nhật lại cho đơn vị này?", bad, bad, bad, "Không thể xóa đơn vị có madv='02' vì đang có thí sinh"}, boxes.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CandidatesAreAddedUpdatedCheckedAndKeptWhileTheyHaveSheets()
        Dim main As AutoMark.Main = StartProgram()
        main.THISINH.PerformClick()
        ' With no unit yet, the candidate menu opens the unit form instead, and no CapnhatTs is
        ' open.
        Assert.True(AutoMark.My.MyProject.Forms.capnhatdv.Visible)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is AutoMark.CapnhatTs)
        Sql("insert into donvi values ('01', 'Khoa A')")
        main.THISINH.PerformClick()
        Dim f As AutoMark.CapnhatTs = AutoMark.My.MyProject.Forms.CapnhatTs
        Using boxes As New MessageBoxes(DialogResult.Yes)
            f.TextBox1.Text = "SV000001" : f.TextBox2.Text = "Nguyen Van" : f.Text1.Text = "An"
            ' The date typed as 05/3/2001 is expected back as 05/03/2001, in dd/MM/yyyy.
            f.TextBox3.Text = "05/3/2001" : f.TextBox4.Text = "Hue" : f.Text2.Text = "K1"
            f.capnhat.PerformClick()
            ' The expected row carries madv 01, the only unit seeded.
            Assert.Equal("SV000001:Nguyen Van:An:05/03/2001:Hue:K1:01", Rows("select masv, holot, ten, ngaysinh, noisinh, lop, madv from thisinh"))
            ' The same masv with a new family name is an update: it raises the confirmation, and
            ' the next rows show Tran Thi.
            f.TextBox2.Text = "Tran Thi" : f.capnhat.PerformClick()
            ' A short code, an empty given name and a yyyy-MM-dd date are each refused in turn, so
            ' the table still holds only SV000001.
            f.TextBox1.Text = "SV1" : f.capnhat.PerformClick()
            f.TextBox1.Text = "SV000002" : f.Text1.Text = "" : f.capnhat.PerformClick()
            f.Text1.Text = "Binh" : f.TextBox3.Text = "2001-03-05" : f.capnhat.PerformClick()
            Assert.Equal("SV000001:Tran Thi", Rows("select masv, holot from thisinh"))
            ' An empty date is accepted, so SV000002 is added here and no text is raised.
            f.TextBox3.Text = "" : f.capnhat.PerformClick()
            ' SQLite's substr is 1-based, so SV000002 gives sbd 000002; the sheet with that sbd
            ' ties the candidate to a sheet.
            Sql("update thisinh set sbd = substr(masv, 3)", "insert into bailam (filename, sbd) values ('a.jpg', '000002')")
            ' xoa acts on the masv in TextBox1, SV000002, and is refused while the sheet exists.
            f.xoa.PerformClick()
            Assert.Equal("SV000001 SV000002", Rows("select masv from thisinh order by masv"))
            Sql("delete from bailam")
            ' With the sheet gone the same delete succeeds, and the form then shows the remaining
            ' candidate, SV000001.
            f.xoa.PerformClick()
            Assert.Equal("SV000001", Rows("select masv from thisinh"))
            Assert.Equal("SV000001", f.TextBox1.Text)
            ' The trailing spaces in two of the texts are part of the expected strings.
            Assert.Equal(New String() {"Cập nhật lại cho thí sinh này?", "Mã SV/HS không đúng ", "Tên thí sinh không thể rỗng ",
                                       "Ngày tháng phải có dạng dd/MM/yyyy", "Không thể xóa thí sinh có masv='SV000002' vì đang có bài thi"}, boxes.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SubjectsAndExamPapersAreKept()
        Dim main As AutoMark.Main = StartProgram()
        ' An answer key for exam code 101 exists before any dethi row, so checkdethi reports 101
        ' until exam paper 101 is saved.
        Sql("insert into thongtindapan (filename, made, trangthai) values ('k.jpg', 101, 1)")
        main.MONTHI.PerformClick()
        Dim m As AutoMark.Capnhatmon = AutoMark.My.MyProject.Forms.Capnhatmon
        Using boxes As New MessageBoxes(DialogResult.Yes)
            ' Subject 2 is entered twice: the second entry renames it to Vat ly after a
            ' confirmation, and A1 is refused as not numeric.
            For Each mon As String() In {New String() {"1", "Toan"}, New String() {"2", "Ly"}, New String() {"3", "Hoa"}, New String() {"2", "Vat ly"}, New String() {"A1", "Sai"}}
                m.Text1.Text = mon(0) : m.Text2.Text = mon(1) : m.Command1.PerformClick()
            Next
            ' Index 2 is Hoa (3), which is deleted, leaving subjects 1 and 2.
            m.List1.SelectedIndex = 2 : m.Command2.PerformClick()
            Assert.Equal("1:Toan 2:Vat ly", Rows("select mamon, tenmon from mon order by mamon"))
            Assert.Equal(New String() {"Cập nhật lại cho môn thi này?", "Mã môn phải là số"}, boxes.Texts.ToArray())
        End Using
        Assert.Equal("101", Trim(checkdethi()))
        main.TTDT.PerformClick()
        Dim d As AutoMark.Capnhatdethi = AutoMark.My.MyProject.Forms.Capnhatdethi
        Using boxes As New MessageBoxes(DialogResult.Yes)
            d.Text1.Text = "101" : d.List3.SelectedIndex = 0 : d.Command1.PerformClick()
            ' 102 is added with the same subject; selecting the first list entry loads 101 and
            ' shows its subject name in List3.
            d.Text1.Text = "102" : d.Command1.PerformClick()
            d.List1.SelectedIndex = 0
            Assert.Equal("Toan", d.List3.Text)
            ' Index 1 is Vat ly (mamon 2); saving 101 with it is an update that raises the
            ' confirmation, and the final row 101:2 shows it.
            d.List3.SelectedIndex = 1 : d.Command1.PerformClick()
            d.Text1.Text = "1x" : d.Command1.PerformClick()
            ' Index 1 is 102, so its delete leaves only 101 in the table and the list.
            d.List1.SelectedIndex = 1 : d.Command2.PerformClick()
            Assert.Equal("101:2", Rows("select made, mamon from dethi"))
            Assert.Equal(New String() {"101"}, d.List1.Items.Cast(Of String)().ToArray())
            Assert.Equal(New String() {"Cập nhật lại cho đề thi này?", "Mã đề phải là số"}, boxes.Texts.ToArray())
        End Using
        ' Once dethi 101 exists, the key's exam code is no longer reported.
        Assert.Equal("", Trim(checkdethi()))
    End Sub

    <Fact>
    Public Sub NumberingRoomsByNameAndUnitIsRefusedOnceSheetsExist()
        Dim main As AutoMark.Main = StartProgram()
        ' Four candidates, three in unit 01 and one in unit 02, entered out of given-name order.
        Sql("insert into thisinh (masv, ten, madv) values ('SV000001', 'Dung', '01')", "insert into thisinh (masv, ten, madv) values ('SV000002', 'An', '01')",
            "insert into thisinh (masv, ten, madv) values ('SV000003', 'Cuong', '02')", "insert into thisinh (masv, ten, madv) values ('SV000004', 'Binh', '01')")
        main.SBD_PT.PerformClick()
        Dim f As AutoMark.DanhSbd = AutoMark.My.MyProject.Forms.DanhSbd
        Dim numbers As String = "select masv, sbd, phong from thisinh order by masv"
        Using boxes As New MessageBoxes()
            f.Text1.Text = "2" : f.Check1.Checked = True : f.Check2.Checked = True : f.Check3.Checked = False
            f.Command1.PerformClick()
            ' With Check3 off, the numbers follow the given names: An 000001, Binh 000002, Cuong
            ' 000003, Dung 000004, and the rooms take two candidates each, in that order.
            Assert.Equal("SV000001:000004:2 SV000002:000001:1 SV000003:000003:2 SV000004:000002:1", Rows(numbers))
            ' By unit: unit 02 starts a room of its own and goes on numbering from there.
            f.Check3.Checked = True : f.Command1.PerformClick()
            ' Unit 01 fills seats 1 to 3, with room 2 holding only Dung; Cuong's room 3 begins at
            ' seat (3 − 1) × 2 + 1 = 5, hence 000005.
            Assert.Equal("SV000001:000003:2 SV000002:000001:1 SV000003:000005:3 SV000004:000002:1", Rows(numbers))
            Sql("insert into bailam (filename, sbd) values ('a.jpg', '000003')")
            ' Once a sheet exists, numbering is refused and every sbd and room stays as it was.
            f.Check1.Checked = False : f.Command1.PerformClick()
            Assert.Equal("SV000001:000003:2 SV000002:000001:1 SV000003:000005:3 SV000004:000002:1", Rows(numbers))
            ' The two earlier numbering runs account for the two texts before this refusal.
            Assert.Equal("Thí sinh đang có bài thi trong CSDL, không thể đánh SBD lại", boxes.Texts(2))
        End Using
    End Sub

    <Fact>
    Public Sub GanSetsSbdFromTheLastSixCharactersOfMasv()
        Dim main As AutoMark.Main = StartProgram()
        ' '1234' is shorter than six characters and is expected to be padded with zeros to 001234;
        ' SV000123 gives its last six, 000123.
        Sql("insert into thisinh (masv, ten) values ('SV000123', 'An')", "insert into thisinh (masv, ten) values ('1234', 'Binh')")
        Using boxes As New MessageBoxes()
            main.GAN.PerformClick()
        End Using
        ' Ordering by masv puts 1234 first, because digits sort before letters.
        Assert.Equal("1234:001234 SV000123:000123", Rows("select masv, sbd from thisinh order by masv"))
    End Sub
End Class

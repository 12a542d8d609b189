' Printed lists: candidates by room (DSPHONG), hand-in signatures (DSNOP), absentees (VANG). An empty
' list closes the report form with its message.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' Each test seeds one database through Start, opens a list form from a Main menu button, and
''' clicks its print button. It then reads the report form's title, parameters and rows through
''' Shown and compares them with the seed.
''' </summary>
Public Class ListTests
    ' Units 01 and 02 have candidates in rooms, unit 03 none. Unit 01's 000001 has a marked Toán
    ' sheet, 000002 only a Lý one, 000003 an unanalyzed Toán one; unit 02's 000004 a Toán one; a
    ' marked Toán sheet with an unread sbd belongs to nobody.
    Private Function Start() As AutoMark.Main
        Dim main As AutoMark.Main = StartProgram()
        ' 000002 is inserted before 000001, so the room list's 000001|000002 order comes from
        ' sorting rather than from insertion order. Sheet trangthai is text ('0' waiting, '1' or
        ' '2- OK' marked), while key trangthai is an integer.
        Sql("insert into donvi values ('01', 'Khoa Toán')", "insert into donvi values ('02', 'Khoa Lý')",
            "insert into donvi values ('03', 'Khoa Hóa')", "insert into mon values (1, 'Toán')", "insert into mon values (2, 'Lý')",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('a2', '000002', 'Lê', 'Bình', '01', 1)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('a1', '000001', 'Trần', 'An', '01', 1)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('a3', '000003', 'Võ', 'Chi', '01', 2)",
            "insert into thisinh (masv, sbd, holot, ten, madv, phong) values ('b1', '000004', 'Hà', 'Dũng', '02', 1)",
            "insert into dethi values (101, 1)", "insert into dethi values (201, 2)",
            "insert into thongtindapan (filename, made, trangthai) values ('k101.jpg', 101, 1)",
            "insert into thongtindapan (filename, made, trangthai) values ('k201.jpg', 201, 1)",
            "insert into chitietdapan values ('k101.jpg', 1, 'A', 1)", "insert into chitietdapan values ('k201.jpg', 1, 'B', 1)",
            "insert into bailam (filename, sbd, made, trangthai) values ('s1.jpg', '000001', 101, '1')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s2.jpg', '000002', 201, '2- OK')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s3.jpg', '000003', 101, '0')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s4.jpg', '000004', 101, '1')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s5.jpg', null, 101, '1')")
        Return main
    End Function

    ' What the open report form shows: title | parameter values | sbd of each row; Nothing when
    ' the form is not shown. Closes the form, as the user does before printing again.
    Private Function Shown(ByVal name As String) As String
        ' Only a visible form with the exact name counts, so a hidden instance left from an
        ' earlier print is ignored.
        For Each f As Form In Application.OpenForms
            If f.Name = name AndAlso f.Visible Then
                ' The viewer is found by its designer name, and its ReportSource must be a
                ' ReportDocument for the cast to succeed.
                Dim rpt As ReportDocument = CType(f.Controls("CrystalReportViewer1"), CrystalReportViewer).ReportSource
                Dim s As New List(Of String) From {rpt.Title}
                ' Parameter values are added in the order the collection enumerates them; for the
                ' room list that gives room, term, year, unit.
                For Each p As Object In rpt.Parameters.Values
                    s.Add(CStr(p))
                Next
                ' Each row's sbd is appended in the report's row order, which is what makes the
                ' order assertions meaningful.
                For Each r As DataRow In rpt.Shown().Rows
                    s.Add(CStr(r("sbd")))
                Next
                ' Closing here means the next call finds only a form opened by the next print; a
                ' Nothing afterwards proves the empty case opened none.
                f.Close()
                Return String.Join("|", s)
            End If
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub RoomListShowsTheChosenUnitsRoomInSbdOrder()
        ' DoEvents lets the menu click finish opening the parameter form before the form is read.
        Start().DSPHONG.PerformClick()
        Application.DoEvents()
        Dim f As AutoMark.indstheophong = AutoMark.My.MyProject.Forms.indstheophong
        Assert.Equal("Khoa Toán", f.Text4.Text)
        ' Unit 01's candidates sit in rooms 1 and 2, so two rooms are offered.
        Assert.Equal(2, f.List2.Items.Count)
        f.Text2.Text = "Học kỳ 1"
        f.Text3.Text = "2025"
        f.Command1.PerformClick()
        ' Room 1 of unit 01 holds 000001 and 000002; 000004 is also in room 1 but belongs to unit
        ' 02, so it is filtered out.
        Assert.Equal("DANH SÁCH THÍ SINH THEO PHÒNG THI|1|Học kỳ 1|2025|Khoa Toán|000001|000002", Shown("RptIndstheophong"))
        f.List2.SelectedIndex = 1
        f.Command1.PerformClick()
        ' Index 1 is room 2, whose only candidate is 000003.
        Assert.Equal("DANH SÁCH THÍ SINH THEO PHÒNG THI|2|Học kỳ 1|2025|Khoa Toán|000003", Shown("RptIndstheophong"))
        ' A unit with no candidates has no rooms: the report closes with its message.
        f.List1.SelectedIndex = 2
        ' Unit 03 has no candidates, so changing the unit refills the room list with nothing.
        Assert.Equal(0, f.List2.Items.Count)
        ' The box is modal, so it must be answered from the MessageBoxes timer while the click is
        ' still running.
        Using boxes As New MessageBoxes()
            f.Command1.PerformClick()
            Application.DoEvents()
            Assert.Equal("Không có dữ liệu để in", boxes.All)
        End Using
        Assert.Null(Shown("RptIndstheophong"))
    End Sub

    <Fact>
    Public Sub HandInListShowsTheChosenUnitAndRoom()
        Start().DSNOP.PerformClick()
        Application.DoEvents()
        Dim f As AutoMark.para_inDsKinop = AutoMark.My.MyProject.Forms.para_inDsKinop
        ' Index 1 picks unit 02; its only candidate, 000004, is in room 1, which the trace shows
        ' as the first parameter.
        f.List1.SelectedIndex = 1
        f.Text2.Text = "Cuối kỳ"
        f.Text3.Text = "2025"
        f.Command1.PerformClick()
        Assert.Equal("DANH SÁCH THÍ SINH KÝ NỘP BÀI THI|1|Cuối kỳ|2025|Khoa Lý|000004", Shown("RptInkinop"))
        ' Index 2 is unit 03, which has no candidates.
        f.List1.SelectedIndex = 2
        Using boxes As New MessageBoxes()
            f.Command1.PerformClick()
            Application.DoEvents()
            Assert.Equal("Không có dữ liệu để in", boxes.All)
        End Using
        Assert.Null(Shown("RptInkinop"))
    End Sub

    <Fact>
    Public Sub AbsenteesAreTheUnitsCandidatesWithNoMarkedSheetOfTheSubject()
        Start().VANG.PerformClick()
        Application.DoEvents()
        Dim f As AutoMark.xemdanhsachvang = AutoMark.My.MyProject.Forms.xemdanhsachvang
        ' With the defaults (unit 01, Toán) two rows appear: 000002 sat only Lý, and 000003's Toán
        ' sheet is still '0'. 000001 is missing because it has a marked Toán sheet, and the sheet
        ' with a null sbd matches no candidate.
        f.Command1.PerformClick()
        Assert.Equal(2, f.DataGridView1.Rows.Count)
        f.Command2.PerformClick()
        Application.DoEvents()
        ' The print form opened by Command2 is used again for the second print, after Command2
        ' fills it once more.
        Dim p As AutoMark.indsvang = AutoMark.My.MyProject.Forms.indsvang
        p.Text2.Text = "Học kỳ 1"
        p.Text3.Text = "2025"
        p.Command1.PerformClick()
        Assert.Equal("DANH SÁCH THÍ SINH VẮNG THI|Khoa Toán|Học kỳ 1|2025|Toán|000002|000003", Shown("RptIndsvang"))
        ' For Lý, 000002's sheet with '2- OK' counts as marked, so the absentees are 000001 and
        ' 000003, who have no Lý sheet.
        f.List3.SelectedIndex = 1
        f.Command2.PerformClick()
        p.Command1.PerformClick()
        Assert.Equal("DANH SÁCH THÍ SINH VẮNG THI|Khoa Toán|Học kỳ 1|2025|Lý|000001|000003", Shown("RptIndsvang"))
        ' Every candidate of unit 02 sat Toán: nobody to list.
        f.List1.SelectedIndex = 1
        f.List3.SelectedIndex = 0
        ' Unit 02's only candidate has a marked Toán sheet, so the grid is refilled empty.
        f.Command1.PerformClick()
        Assert.Equal(0, f.DataGridView1.Rows.Count)
        f.Command2.PerformClick()
        Using boxes As New MessageBoxes()
            p.Command1.PerformClick()
            Application.DoEvents()
            Assert.Equal("Không có dữ liệu để in", boxes.All)
        End Using
        Assert.Null(Shown("RptIndsvang"))
    End Sub
End Class

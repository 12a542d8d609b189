' Import jobs: student list from Excel, students from another database file, answer keys and
' detailed answer sheets from folders of Excel files.
Imports System.IO.Compression
Imports System.Security
Imports Mono.Data.Sqlite

''' <summary>
''' Each test builds its input files under Folder, drives an import form and checks the resulting
''' rows and message texts.
''' </summary>
Public Class ImportTests
    ''' <summary>
    ''' Common prefix of the namespace and relationship-type URIs; each part below completes it.
    ''' </summary>
    Private Const Ns As String = "http://schemas.openxmlformats.org/"

    ' Writes a one-sheet .xlsx: pairs of cell reference ("B3", one column letter, in order) and
    ' value; a String is a text cell, anything else a number.
    Private Shared Sub Xlsx(ByVal name As String, ByVal ParamArray cells() As Object)
        ' Rows are kept sorted by number because the sheet XML lists row elements in ascending
        ' order; cells of one row are appended in argument order, so callers pass them left to
        ' right.
        Dim rows As New SortedDictionary(Of Integer, String)
        For i As Integer = 0 To cells.Length - 1 Step 2
            ' The row number is whatever follows the single column letter, so "B10" gives 10.
            Dim ref As String = CStr(cells(i)), v As Object = cells(i + 1), r As Integer = CInt(ref.Substring(1))
            ' Text is escaped before it goes into the XML, so values containing < or & stay well
            ' formed; for example, ("B8", "x", "C8", 1) gives row 8 with an inline-string B8 and a
            ' numeric C8.
            rows(r) = If(rows.ContainsKey(r), rows(r), "") & If(TypeOf v Is String,
                "<c r=""" & ref & """ t=""inlineStr""><is><t>" & SecurityElement.Escape(CStr(v)) & "</t></is></c>",
                "<c r=""" & ref & """><v>" & v & "</v></c>")
        Next
        Dim data As String = ""
        For Each r As KeyValuePair(Of Integer, String) In rows
            data &= "<row r=""" & r.Key & """>" & r.Value & "</row>"
        Next
        ' This is the start of a one-relationship file, left open so that each use appends the
        ' last segment of the type and its target.
        Dim rel As String = "<Relationships xmlns=""" & Ns & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & Ns & "officeDocument/2006/relationships/"
        Dim parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""" & Ns & "package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/>" &
                "<Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", rel & "officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""" & Ns & "spreadsheetml/2006/main"" xmlns:r=""" & Ns & "officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", rel & "worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & Ns & "spreadsheetml/2006/main""><sheetData>" & data & "</sheetData></worksheet>"}}
        ' File.Create truncates any existing file, and the archive writes its directory when it is
        ' disposed, so the file is complete only once the Using ends.
        Using zip As New ZipArchive(File.Create(name), ZipArchiveMode.Create)
            For Each p As KeyValuePair(Of String, String) In parts
                Using w As New StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & p.Value)
                End Using
            Next
        End Using
    End Sub

    ' The rows of a query on the program's database: fields joined by ",", rows by "|".
    Private Shared Function Rows(ByVal sql As String) As String
        ' Convert.ToString turns DBNull into an empty string, so null columns show as nothing
        ' between commas, as in "SV000001,000001,Cũ,,".
        Dim rs As New ADODB.Recordset, all As New List(Of String)
        rs.Open(sql, AutoMark.Module_Connect.cn)
        Do While Not rs.EOF
            Dim vals As New List(Of String)
            For i As Integer = 0 To rs.Fields.Count - 1
                vals.Add(Convert.ToString(rs.Fields(i).Value))
            Next
            all.Add(String.Join(",", vals))
            rs.MoveNext()
        Loop
        rs.Close()
        Return String.Join("|", all)
    End Function

    Private Shared Function NewFolder(ByVal name As String) As String
        Dim dir As String = Path.Combine(Folder, name)
        ' Deleting and recreating gives each test an empty folder, so files left by a previous run
        ' are not counted by the imports' file-count messages.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ' Answers the open-file and folder dialogs from a timer: types the file name when one is
    ' given, then clicks OK/Open (a folder dialog keeps the SelectedPath the code set).
    Private Class Dialogs
        Implements IDisposable
        Private ReadOnly fileName As String
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, so it still fires while a modal dialog's
        ''' message loop runs and can act on that dialog.
        ''' </summary>
        Private WithEvents timer As New Timer With {.Interval = 30}

        Public Sub New(Optional ByVal file As String = Nothing)
            fileName = file
            timer.Start()
        End Sub

        Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms
                ' Only the first visible form of type DialogForm is handled on each tick; the name
                ' goes into its editable combo box before OK or Open is clicked.
                If f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                    For Each c As Control In f.Controls
                        If fileName IsNot Nothing AndAlso TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = fileName
                    Next
                    For Each c As Control In f.Controls
                        If TypeOf c Is Button AndAlso (c.Text = "OK" OrElse c.Text = "Open") Then CType(c, Button).PerformClick() : Exit For
                    Next
                    Exit For
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer keeps it from answering dialogs raised by later steps.
            timer.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub StudentListFromExcelSendsRepeatedCodesToNotImportedSheet()
        Dim main As AutoMark.Main = StartProgram()
        ' SV000001 already exists, so its row in the sheet must not be imported.
        Sql("insert into donvi values ('01', 'Khoa CNTT')", "insert into thisinh (masv, sbd, holot, ten) values ('SV000001', '000001', 'Lê', 'Cũ')")
        Dim xls As String = Path.Combine(NewFolder("ds"), "ds.xls")
        ' Data begin at row 8, in columns B to G: row 8 repeats SV000001, row 9 is complete, row
        ' 10 has a date text that is not a date, and row 11 repeats SV000002 from the same sheet.
        Xlsx(xls, "B8", "SV000001", "C8", "Lê", "D8", "Mới", "E8", "01/01/2000",
             "B9", "SV000002", "C9", "Trần Văn", "D9", "An", "E9", "05/3/2001", "F9", "Huế", "G9", "K1",
             "B10", "SV000003", "C10", "Ngô", "D10", "Bình", "E10", "không rõ",
             "B11", "SV000002", "C11", "Trần", "D11", "Lặp")
        ' Leftover report files are removed first, so Single below finds only this run's file.
        For Each f As String In Directory.GetFiles(Folder, "Book*_Not Imported.csv")
            File.Delete(f)
        Next
        main.IMPEXCEL.PerformClick()
        Dim form As AutoMark.nhapdstuExcel = AutoMark.My.MyProject.Forms.nhapdstuExcel
        ' There is a unit: the unit form does not open over the import form.
        Assert.Empty(Application.OpenForms.OfType(Of AutoMark.capnhatdv)())
        form.Text1.Text = xls
        Using boxes As New MessageBoxes()
            form.Command2.PerformClick()
            Assert.StartsWith("2 mẩu tin đã được nhập", boxes.All)
        End Using
        ' SV000001 keeps its old name, SV000003 comes in with an empty date, both new rows get the
        ' only unit, 01, and each sbd is the last six characters of its masv.
        Assert.Equal("SV000001,000001,Cũ,,|SV000002,000002,An,05/03/2001,01|SV000003,000003,Bình,,01",
                     Rows("select masv, sbd, ten, ngaysinh, madv from thisinh order by masv"))
        Dim lines() As String = File.ReadAllLines(Directory.GetFiles(Folder, "Book*_Not Imported.csv").Single())
        ' The first line of the report is a header; the rest hold masv, family name and given name
        ' of the two refused rows.
        Assert.Equal({"SV000001,Lê,Mới", "SV000002,Trần,Lặp"}, lines.Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub StudentsFromAnotherDatabaseAreImportedOnce()
        ' The other database is a SQLite file with an .mdb name, like the program's own.
        Dim other As String = Path.Combine(NewFolder("khac"), "khac.mdb")
        Using c As New SqliteConnection("Data Source=" & other)
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                ' A table name with a space, and an ID longer than the 8 characters kept.
                cmd.CommandText = "create table [hoc sinh] (dv text, ma text, ho text, ten text, ngay text, noi text, lop text);" &
                    "insert into [hoc sinh] values ('01', 'SV000010', 'Phạm', 'Cường', '2001-03-05', 'Hà Nội', 'K2');" &
                    "insert into [hoc sinh] values ('02', 'SV0000111', 'Vũ', 'Dung', null, null, 'K3')"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim main As AutoMark.Main = StartProgram()
        ' Dialogs(other) types this path into the open dialog that NKTS shows, and no message is
        ' expected while the form opens.
        Using dialogs As New Dialogs(other), boxes As New MessageBoxes()
            main.NKTS.PerformClick()
            Assert.Empty(boxes.Texts)
        End Using
        Dim form As AutoMark.Nhapkhau = AutoMark.My.MyProject.Forms.Nhapkhau
        Assert.Equal("hoc sinh", form.List1.Text)
        ' The file dialog opens in the database folder, not in the folder Mono's dialog last showed.
        Assert.True(Directory.Exists(form.CommonDialog1Open.InitialDirectory))
        Using boxes As New MessageBoxes()
            ' The first click, with no fields mapped, raises the required-fields message; after
            ' mapping, the next click imports 2 rows, and the one after imports 0 because both
            ' masv values are already present.
            form.Command1.PerformClick()
            form.List7.SelectedItem = "dv" : form.List6.SelectedItem = "ma" : form.List2.SelectedItem = "ho" : form.List3.SelectedItem = "ten"
            form.List4.SelectedItem = "ngay" : form.List5.SelectedItem = "noi" : form.List8.SelectedItem = "lop"
            form.Command1.PerformClick()
            form.Command1.PerformClick()
            Assert.Equal("Phải chọn đủ các trường bắt buộc (*) | Nhập dữ liệu thí sinh từ bảng 'hoc sinh'? | 2 mẩu tin đã được nhập khẩu | " &
                         "Nhập dữ liệu thí sinh từ bảng 'hoc sinh'? | 0 mẩu tin đã được nhập khẩu", boxes.All)
        End Using
        ' SV0000111 comes in cut to 8 characters as SV000011, and 2001-03-05 becomes 05/03/2001.
        Assert.Equal("01,SV000010,Phạm,Cường,05/03/2001,Hà Nội,K2|02,SV000011,Vũ,Dung,,,K3",
                     Rows("select madv, masv, holot, ten, ngaysinh, noisinh, lop from thisinh order by masv"))

        ' The class left blank: the rows come in with an empty class.
        Sql("delete from thisinh")
        ' Selecting "" leaves the class unmapped while the other mappings stay.
        form.List8.SelectedItem = ""
        Using boxes As New MessageBoxes()
            form.Command1.PerformClick()
            Assert.EndsWith("2 mẩu tin đã được nhập khẩu", boxes.All)
        End Using
        Assert.Equal("SV000010,|SV000011,", Rows("select masv, lop from thisinh order by masv"))
    End Sub

    <Fact>
    Public Sub AnswerKeysFromExcelFolderReplaceTheKeyOfTheSameExamCode()
        Dim main As AutoMark.Main = StartProgram()
        Dim dir As String = NewFolder("dapan")
        Dim key As String = Path.Combine(dir, "k101.xlsx")
        ' B3 holds the exam code, B4 the question count, and rows 7 to 9 the answer in B and its
        ' points in C; "b" is expected back as B, and sai.xls has a text code.
        Xlsx(key, "B3", 101, "B4", 3, "B7", "A", "C7", 1, "B8", "b", "C8", 1, "B9", "CD", "C9", 2)
        Xlsx(Path.Combine(dir, "sai.xls"), "B3", "abc", "B4", 2)
        main.NHAPDAPAN.PerformClick()
        Dim form As AutoMark.nhapdapanExcel = AutoMark.My.MyProject.Forms.nhapdapanExcel
        form.Text1.Text = dir
        Using dialogs As New Dialogs(), boxes As New MessageBoxes()
            form.Command1.PerformClick()
            Assert.Contains("Lỗi định dạng tập tin không đúng", boxes.All)
            Assert.EndsWith("Có 2 file(s) trong thư mục, đã nhập được 1 file(s)", boxes.All)
            ' The second run finds that key 101 is already present and asks before overwriting;
            ' afterwards thongtindapan still holds a single row.
            form.Command1.PerformClick()
            Assert.Contains("Đáp án cho đề thi 101 đã có. Bạn muốn ghi đè?", boxes.All)
        End Using
        Assert.Equal(key & ",101,3,1", Rows("select filename, made, socaucuaphieu, trangthai from thongtindapan"))
        Assert.Equal("1,A,1|2,B,1|3,CD,2", Rows("select sttcau, phuongan, sodiem from chitietdapan order by sttcau"))
    End Sub

    <Fact>
    Public Sub DetailedSheetsFromExcelFolderReplaceTheSameFile()
        Dim main As AutoMark.Main = StartProgram()
        Dim dir As String = NewFolder("bailam")
        Dim sheet As String = Path.Combine(dir, "s1.xlsx")
        ' B2 holds the sbd as text, so its leading zeros stay; the answers start at row 7, so the
        ' empty row 8 gives question 2 an empty answer, and "a" is expected back as A.
        Xlsx(sheet, "B2", "000123", "B3", 101, "B4", 3, "B7", "a", "B9", "BD")
        ' This file has only a code and a count, so it is refused with its path in the message.
        Xlsx(Path.Combine(dir, "sai.xlsx"), "B3", 101, "B4", 3)
        main.NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1.PerformClick()
        Dim form As AutoMark.NhapBLchitietExcel = AutoMark.My.MyProject.Forms.NhapBLchitietExcel
        form.Text1.Text = dir
        Using dialogs As New Dialogs(), boxes As New MessageBoxes()
            form.Command1.PerformClick()
            Assert.Contains("Lỗi định dạng tập tin không đúng: " & Path.Combine(dir, "sai.xlsx"), boxes.All)
            Assert.EndsWith("Có 2 file(s) chi tiết bài làm trong thư mục, đã nhập 1 file(s)", boxes.All)
            ' The second run asks about overwriting the same file; bailam still holds one row for
            ' it afterwards.
            form.Command1.PerformClick()
            Assert.Contains("file Excel " & sheet & " đã nhập rồi. Bạn muốn ghi đè?", boxes.All)
        End Using
        Assert.Equal(sheet & ",000123,101,3,1", Rows("select filename, sbd, made, socaucuaphieu, trangthai from bailam"))
        ' The join on mafile reads the answers through the sheet's bailam row.
        Assert.Equal("1,A|2,|3,BD", Rows("select c.sttcau, c.phuongan from chitietbailam c join bailam b on b.mafile = c.mafile order by c.sttcau"))
    End Sub
End Class

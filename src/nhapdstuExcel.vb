' Imports students from an Excel workbook into the THISINH table for a unit chosen on this form.
' Command1 puts a workbook path into Text1. nhapdstuExcel_Load fills two parallel lists of unit
' names and codes, and List2's current code becomes madv on every inserted row. Command2 reads the
' first sheet row by row. It inserts each student code that is not already in THISINH and lists
' codes already present on an added "Not Imported" sheet. Every path through Command2, including
' an empty path, ends by closing this form.
Imports System.Globalization
Imports System.Windows.Forms.Cursor
Friend Class nhapdstuExcel
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lets the user choose a workbook; the trimmed path in Text1 is what Command2 later opens.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        CommonDialog1Open.Filter = "Excel (*.xls)|*.xls|All files (*.*)|*.*"
        CommonDialog1Open.DefaultExt = "xls"
        CommonDialog1Open.Title = "Select File"
        CommonDialog1Open.InitialDirectory = My.Application.Info.DirectoryPath
        CommonDialog1Open.ShowDialog()
        Text1.Text = Trim(CommonDialog1Open.FileName)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Runs the import over the shared connection cn and shows a count of inserted rows at the end.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim filename As String
        Dim madv As String
        filename = Trim(Text1.Text)
        madv = Trim(List2.Text)
        Current = System.Windows.Forms.Cursors.WaitCursor
        Dim masv, holot, ten, ngaysinh, noisinh, lop As String
        Dim rs As New ADODB.Recordset
        Dim xlsApp As Microsoft.Office.Interop.Excel.Application
        ' Khai báo xlsApp là  đối tượng ứng dụng Excel .
        If filename <> "" Then
            waitting.Show()

            Dim xlsBook As Microsoft.Office.Interop.Excel.Workbook
            ' Khai báo xlsBook là  đối tượng tập tin (workbok) Excel .
            Dim xlsSheet As Microsoft.Office.Interop.Excel.Worksheet
            ' Khai báo xlsSheet là  đối tượng bảng tính (worksheet) Excel .

            xlsApp = CreateObject("Excel.Application")
            ' Workbooks.Add with a path creates a new workbook using the file as a template, so
            ' the report sheet added below goes into that new workbook.
            xlsBook = xlsApp.Workbooks.Add(filename)

            ' The data sheet is taken before the new sheet is added, because Worksheets.Add
            ' inserts it ahead of the active sheet and would shift index 1.
            xlsSheet = xlsBook.Worksheets(1)
            Dim xlsSheetnotimport As Microsoft.Office.Interop.Excel.Worksheet
            xlsBook.Worksheets.Add().Name = "Not Imported"
            xlsSheetnotimport = xlsBook.Worksheets("Not Imported")
            '**************TIEU DE
            Dim row As Integer = 8
            ' Data begins at B8: column B holds masv, then C holot, D ten, E ngaysinh, F noisinh,
            ' G lop.
            Dim col As Integer = 2
            ' In du lieu ra cac o
            Dim i As Integer = 1
            ' i is the last used row on "Not Imported": row 1 is the title, so i > 1 later means
            ' at least one code was rejected.
            Dim j As Integer = 1
            ' Sets the font on the first nine characters of A1, the title cell.
            With xlsSheetnotimport.Cells(i, j).Characters(Start:=1, Length:=9).Font
                .Name = "Arial"
                .FontStyle = "Bold"
                .Size = 20
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
                .ColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            End With
            xlsSheetnotimport.Cells(i, j).Value = "Danh sách các mã sinh viên trùng, không được import"
            Dim sosinhvien As Integer = 0

            ' From here on, any error, including a database error, is reported as a file format
            ' error with its own description, and Excel is quit.
            On Error GoTo L0


            ' The loop stops at the first row whose column B is blank after trimming; rows below a
            ' gap are never read.
            masv = Trim(xlsSheet.Cells(row, col).Value)
            Do While (masv <> "")
                holot = Trim(xlsSheet.Cells(row, col + 1).Value)
                ten = Trim(xlsSheet.Cells(row, col + 2).Value)
                ngaysinh = Trim(xlsSheet.Cells(row, col + 3).Value)
                Dim dt As DateTime
                ' A date already in dd/MM/yyyy is kept as is; "05/3/2001" fails that test, matches
                ' dd/M/yyyy and becomes "05/03/2001"; any other text is stored as an empty string.
                If Not DateTime.TryParseExact(ngaysinh, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dt) Then   'neu dat trong excel theo dang ngay/thang/nam chuoi
                    If Not DateTime.TryParseExact(ngaysinh, "dd/M/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dt) Then    'neu dat trong excel theo dang ngay/thang/nam so 
                        ngaysinh = ""
                    Else : ngaysinh = dt.ToString("dd/MM/yyyy")
                    End If

                End If

                noisinh = Trim(xlsSheet.Cells(row, col + 4).Value)
                lop = Trim(xlsSheet.Cells(row, col + 5).Value)
                Dim strSQL As String
                ' A row is inserted only when no THISINH row has the same masv.
                strSQL = "SELECT * FROM THISINH WHERE masv = '" & QuoteSql(masv) & "'"
                ' The single recordset is reused for every row, so it must be closed before it is
                ' opened again.
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                    rs.Close()
                End If
                rs.Open(strSQL, cn)
                If rs.EOF Then
                    Dim strsqlinsert As String
                    ' sbd is the last six characters of masv, e.g. "SV2021123456" gives "123456";
                    ' a code shorter than six characters is used whole.
                    strsqlinsert = "insert into thisinh(masv,sbd, holot,ten,ngaysinh, noisinh, lop,madv) " _
                                    & "values('" & QuoteSql(masv) & "','" & QuoteSql(Microsoft.VisualBasic.Right(masv, 6)) & "','" & QuoteSql(holot) & "','" & QuoteSql(ten) & "','" & QuoteSql(ngaysinh) & "','" & QuoteSql(noisinh) & "','" & QuoteSql(lop) & "','" & QuoteSql(madv) & "')"
                    cn.Execute(strsqlinsert)
                    sosinhvien = sosinhvien + 1
                Else
                    ' Codes already in THISINH are written to columns A–C of the next row on the
                    ' report sheet.
                    i = i + 1
                    xlsSheetnotimport.Cells(i, j).Value = masv
                    xlsSheetnotimport.Cells(i, j + 1).Value = holot
                    xlsSheetnotimport.Cells(i, j + 2).Value = ten


                End If
                row = row + 1
                masv = Trim(xlsSheet.Cells(row, col).Value)
            Loop
            waitting.Hide()
            MsgBox(sosinhvien & " mẩu tin đã được nhập. Các mẩu tin không nhập được xuất ra trong file Excel: ", MsgBoxStyle.Information, "Info")
            ' Excel is left open on the "Not Imported" sheet when a code was rejected.
            If i > 1 Then
                xlsApp.Visible = True
            Else
                xlsApp.Quit()
            End If
        End If

        ' This cleanup is also reached when no file was chosen, since the If above is skipped.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            rs.Close()
        End If
        ' Jumps over the error handler to the common exit.
        GoTo L1

L0:
        MsgBox("Lỗi: tập tin sai dịnh dạng" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Format Error")
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        xlsApp.Quit()
' Common exit for success, error and empty path: it restores the cursor, closes the wait form and
' closes this form.
L1:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        waitting.Close()
        Me.Close()

    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills List1 with unit names and List2 with unit codes, in madv order, skipping units whose
    ''' name is null.
    ''' </summary>
    Private Sub laytendv()
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("select * from donvi order by madv", cn)
        Current = System.Windows.Forms.Cursors.WaitCursor
        Do While Not rs.EOF
            If Not System.DBNull.Value.Equals(rs.Fields("tendv").Value) Then
                List1.Items.Add(rs.Fields("tendv").Value)
                If Not System.DBNull.Value.Equals(rs.Fields("madv").Value) Then
                    List2.Items.Add(rs.Fields("madv").Value)
                Else
                    Current = System.Windows.Forms.Cursors.Default
                    MsgBox("Mã môn không đúng", MsgBoxStyle.Exclamation, "Input Error")

                End If
            End If
            rs.MoveNext()
        Loop
        ' Selecting the first name also selects the matching code. With no units, the unit form is
        ' opened instead.
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0 Else capnhatdv.Show()
        rs.Close()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Keeps the code list on the same index as the name list, so List2.Text is the code of the
        ' chosen unit.
        List2.SelectedIndex = List1.SelectedIndex
    End Sub

    Private Sub nhapdstuExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        laytendv()
    End Sub
End Class

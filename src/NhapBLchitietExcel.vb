' Imports per-candidate answer details into the bailam and chitietbailam tables over the shared
' ADODB connection cn. Each workbook is read from its first sheet: B2 holds the candidate number,
' B3 the exam code, B4 the question count, and the answers run down column B from row 7. The
' folder handler lists the Excel files in a chosen folder, calls Load1FileExcel for each and
' counts the failures to report how many were imported. A separate routine instead passes the
' folder to a Java program and blocks until it exits, with the main menu disabled for the
' duration.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Diagnostics
Public Class NhapBLchitietExcel
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the Java import synchronously. The main menu is re-enabled and the form is closed only
    ''' after WaitForExit returns, or after a failed start has been reported.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim folder As String
        folder = My.Application.Info.DirectoryPath & "\lib"
        FolderBrowserDialog1.SelectedPath = Text1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Text1.Text = FolderBrowserDialog1.SelectedPath
            ' The classpath wildcard loads every jar in the lib folder beside the executable. Both
            ' it and the chosen folder are quoted so paths with spaces reach java as single
            ' arguments; a drive root's trailing backslash is doubled so it does not escape its quote.
            Dim arg As String = " -cp """ & folder & "\*"" automark.ReadBailamCollection """ & Text1.Text & If(Text1.Text.EndsWith("\"), "\", "") & """"
            Main.formDisable()
            Me.Hide()
            Dim myProcess As New Process()
            Try
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                myProcess.StartInfo.FileName = "java"
                myProcess.StartInfo.Arguments = arg
                myProcess.Start()
                myProcess.WaitForExit()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
            End Try
            myProcess.Dispose()
            Main.menuActive()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' iCountASFile counts files for which Load1FileExcel returned False. For example, 5 files with
    ''' 2 failures gives a message reporting 5 found and 3 imported.
    ''' </summary>
    Private Sub Command1_ClickOLd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim iCountASFile As Integer
        iCountASFile = 0
        FolderBrowserDialog1.SelectedPath = Text1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Text1.Text = FolderBrowserDialog1.SelectedPath

            Dim dirs As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(FolderBrowserDialog1.SelectedPath)
            ' The "?" wildcard matches zero or one character, so both .xls and four-letter
            ' extensions such as .xlsx are picked up.
            Dim Files() As System.IO.FileInfo = dirs.GetFiles("*.xls?")
            waitting.Show()
            Dim file As System.IO.FileInfo
            For Each file In Files
                If Load1FileExcel(file.FullName) = False Then
                    iCountASFile = iCountASFile + 1
                End If
            Next file
            waitting.Hide()
            MsgBox("Có " & Files.Length & " file(s) chi tiết bài làm trong thư mục, đã nhập " & Files.Length - iCountASFile & " file(s)")
        End If
        ' This runs even when the dialog is cancelled, so the waiting form is always closed.
        waitting.Close()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Workbooks.Add opens a new workbook built from the file as a template, so the source file is
    ''' not held open for editing.
    ''' </summary>
    Private Function Load1FileExcel(ByVal fname As String) As Boolean ' return false if error
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Dim fieldind As Integer
        Dim value, sbd, made, sql, answer As String
        Dim rs As New ADODB.Recordset
        Dim mafile, i As Integer
        Dim fnameSql As String = Replace(fname, "'", "''")

        Cursor.Current = Cursors.WaitCursor

        xlApp = CreateObject("Excel.Application")
        xlWorkBook = xlApp.Workbooks.Add(fname)
        xlWorkSheet = xlWorkBook.Worksheets(1)
        fieldind = 2
        Dim cot As Integer = 2
        sbd = Trim(xlWorkSheet.Cells(fieldind, cot).Value)
        fieldind = 3
        made = Trim(xlWorkSheet.Cells(fieldind, cot).Value)
        fieldind = 4
        Dim socauPhieu As Integer
        ' Val gives 0 for a blank or non-numeric count.
        socauPhieu = Val(Trim(xlWorkSheet.Cells(fieldind, cot).Value))
        ' A blank candidate number, a question count of zero or a non-numeric exam code is treated
        ' as a bad layout, before any earlier import of the file is deleted.
        If ((sbd = "") Or (socauPhieu = 0) Or Not IsNumeric(made)) Then GoTo Format_Err
        ' A zero count has already been rejected, so only negative counts or counts above 100
        ' reach this check. Excel is shut down before returning False.
        If ((socauPhieu < 0) Or (socauPhieu > 100)) Then
            MsgBox("Số câu đáp án từ 1..100", MsgBoxStyle.Exclamation, "Input error")
            Load1FileExcel = False
            xlApp.Quit()
            Exit Function
        End If
        ' From here on, any runtime error, including a database failure, is reported as a format
        ' error and returns False.
        On Error GoTo Format_Err
        've bailam
        sql = "select * from bailam where filename = '" & fnameSql & "'" 'file excel chi tiet bai lam, que tu ma file dang nhap ( truong hop nhap txt)
        rs.Open(sql, cn)
        If Not rs.EOF Then
            mafile = rs.Fields.Item("mafile").Value
            waitting.Hide()
            answer = MsgBox("file Excel " & fname & " đã nhập rồi. Bạn muốn ghi đè?", MsgBoxStyle.OkCancel, "Duplicated")
            waitting.Show()
            ' On OK, the detail rows are deleted by mafile before the bailam row itself. On
            ' Cancel, the function leaves through Duplicated with its result still at the default
            ' False, so the file counts as not imported.
            If (answer = MsgBoxResult.Ok) Then
                sql = "DELETE from chitietbailam where mafile=" & mafile
                cn.Execute(sql)
                sql = "DELETE from bailam where filename = '" & fnameSql & "'"
                cn.Execute(sql)
            Else
                xlApp.Quit()
                GoTo Duplicated
            End If
        End If
        rs.Close()
        ' made has passed IsNumeric, so CLng turns "12" into 12. fileoutput reuses the file name,
        ' and trangthai is set to 1.
        sql = "INSERT INTO bailam(filename, sbd, made, socaucuaphieu, trangthai, fileoutput, nhatky) " & _
        " Values ('" & fnameSql & "', '" & Replace(sbd, "'", "''") & "', " & CLng(made) & ", " & socauPhieu & ", 1" & ", '" & fnameSql & "', 'Nhập chi tiết bài làm từ file Excel')"
        cn.Execute(sql)
        ' The new key is read back by file name, which depends on the earlier delete having left
        ' only this one row for the file.
        sql = "SELECT mafile FROM bailam WHERE filename = '" & fnameSql & "'" 'file excel chi tiet bai lam, que tu ma file dang nhap ( truong hop nhap txt)
        rs.Open(sql, cn)
        If rs.EOF Then GoTo BailamError Else mafile = rs.Fields.Item("mafile").Value
        've phuongan
        Dim j As Integer
        ' Question j is read from row 6 + j, so question 1 comes from B7 and question 40 from B46.
        ' Answers are stored uppercased, so "a" is saved as "A".
        fieldind = 6
        cot = 2
        For j = 1 To socauPhieu
            value = Trim(xlWorkSheet.Cells(fieldind + j, cot).Value)
            sql = "INSERT INTO chitietbailam (sttcau, phuongan, mafile) values (" & CStr(j) & ", '" _
                & UCase(Replace(value, "'", "''")) & "', " & CStr(mafile) & ")"
            cn.Execute(sql)
        Next j
        ' Closes the recordset that was opened for the key lookup.
        If (rs.State = ObjectStateEnum.adStateOpen) Then rs.Close()
        Load1FileExcel = True
        xlApp.Quit()
Duplicated:
    Exit Function
Format_Err:
        MsgBox("Lỗi định dạng tập tin không đúng: " & fname, MsgBoxStyle.Critical, "Format Error")
        Load1FileExcel = False
        xlApp.Quit()
        Exit Function
' Reached when the inserted row cannot be found again by its file name.
BailamError:
        MsgBox("Không import được file Excel chi tiết bài làm: " & fname, MsgBoxStyle.Critical, "Format Error")
        Load1FileExcel = False
        xlApp.Quit()
    End Function
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The default folder is the application's own directory.
    ''' </summary>
    Private Sub nhapdapanExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = My.Application.Info.DirectoryPath
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

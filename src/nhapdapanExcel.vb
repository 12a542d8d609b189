' Imports Excel answer keys from every workbook in a folder the user picks into the thongtindapan
' and chitietdapan tables, one header row per file and one detail row per question. The Command1
' click handler walks the folder and calls Load1FileExcel_NotUsed once per workbook, counting the
' calls that return False. A separate routine hands the same folder to an external Java program
' instead: it disables Main, hides the form and blocks until that process exits. The folder box
' starts at the application directory.
Imports Microsoft.Office.Interop
Imports ADODB

Friend Class nhapdapanExcel
	Inherits System.Windows.Forms.Form
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim appdir, libdir As String
        appdir = My.Application.Info.DirectoryPath
        libdir = appdir & "\lib"
        FolderBrowserDialog1.SelectedPath = Text1.Text
        ' Nothing runs if the dialog is cancelled.
        If (FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Text1.Text = FolderBrowserDialog1.SelectedPath
            Dim arguments As String
            ' The lib folder is quoted with a trailing \* so the JVM puts every jar in lib on the
            ' classpath, and the chosen folder is quoted so spaces survive. With the app in C:\App
            ' and D:\Keys picked, this gives -cp "C:\App\lib\*" automark.ReadExcelCollection
            ' "D:\Keys". A drive root's trailing backslash is doubled so it does not escape its quote.
            arguments = " -cp """ & libdir & "\*"" automark.ReadExcelCollection """ & Text1.Text & If(Text1.Text.EndsWith("\"), "\", "") & """"
            ' Main is disabled before the wait and re-enabled afterwards, even when the launch
            ' throws, so the user cannot start other work meanwhile.
            Main.formDisable()
            Me.Hide()
            Dim nProcess As New Process
            Try
                nProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                nProcess.StartInfo.FileName = "java"
                nProcess.StartInfo.Arguments = arguments
                nProcess.Start()
                ' WaitForExit blocks the UI thread until the Java process ends.
                nProcess.WaitForExit()
            Catch ex As Exception
                ' A failed start, such as java not being found, is only reported; the form still
                ' closes.
                MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
            End Try
            nProcess.Dispose()
            Main.menuActive()
            Me.Close()
        End If
		
	End Sub
    Private Sub Command1_Click__NotUsed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim err As Integer = 0
        FolderBrowserDialog1.SelectedPath = Text1.Text
        If (FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Text1.Text = FolderBrowserDialog1.SelectedPath
            Dim aDir As New System.IO.DirectoryInfo(FolderBrowserDialog1.SelectedPath)
            Dim aFile As System.IO.FileInfo
            ' The ? wildcard matches zero or one character, so both Book.xls and Book.xlsx are
            ' picked up.
            Dim aFiles() As System.IO.FileInfo = aDir.GetFiles("*.xls?")
            waitting.Show()
            ' A file counts as failed whenever the loader returns False, including when the user
            ' declines an overwrite.
            For Each aFile In aFiles
                If Not Load1FileExcel_NotUsed(aFile.FullName) Then
                    err = err + 1
                End If
            Next aFile
            waitting.Hide()
            MsgBox("Có " & aFiles.Length & " file(s) trong thư mục, đã nhập được " & aFiles.Length - err & " file(s)")
        End If
        waitting.Close()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the exam code from B3 and the question count from B4 of the first sheet, then
    ''' questions from row 7 onward. It returns True only when every row is inserted, and False by
    ''' default on every other path.
    ''' </summary>
    Private Function Load1FileExcel_NotUsed(ByVal fname As String) As Boolean
        Dim rs As New Recordset
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim r, c As Integer
        Dim socau As Integer
        Dim made As Integer
        Dim maketxt, phuongan, slsql As String

        Cursor.Current = Cursors.WaitCursor

        Dim aExcel As Excel.Application
        aExcel = CreateObject("Excel.Application")
        ' Workbooks.Add opens a new workbook based on the file, so the source file is left
        ' unchanged.
        oBook = aExcel.Workbooks.Add(fname)
        oSheet = oBook.Worksheets(1)

        r = 3 'hang xac dinh du lieu thong tin
        c = 2 'cot xac dinh du lieu thong tin
        maketxt = Trim(oSheet.Cells(r, c).Value)
        r = 4
        socau = Trim(oSheet.Cells(r, c).Value)
        ' A blank code or a count of 0 is treated as a format error.
        If maketxt = "" Or socau = 0 Then
            GoTo errlabel
        ElseIf socau < 0 Or socau > 120 Then 'kiem tra so cau hoi
            Load1FileExcel_NotUsed = False
            MsgBox("Số câu đáp án từ 1..100", MsgBoxStyle.Exclamation, "Input error")

        Else
            On Error GoTo errlabel
            'Test ma de da ton tai hay chua
            If Not IsNumeric(maketxt) Then GoTo errlabel
            slsql = "select filename, made from thongtindapan where made = " & maketxt
            rs.Open(slsql, cn, CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockUnspecified)
            If Not rs.EOF Then
                ' The wait window is hidden so the overwrite prompt can be seen.
                waitting.Hide()
                Dim ans As String = MsgBox("Đáp án cho đề thi " & maketxt & " đã có. Bạn muốn ghi đè?", MsgBoxStyle.OkCancel, "Duplicated Answer")
                waitting.Show()
                If ans = vbOK Then
                    Dim ofname As String
                    ofname = rs.Fields("filename").Value
                    ' The old key is removed by its stored filename, which may differ from the
                    ' file now being imported.
                    slsql = "DELETE from thongtindapan where filename ='" & Replace(ofname, "'", "''") & "'"
                    cn.Execute(slsql)
                    slsql = "DELETE from chitietdapan where filename ='" & Replace(ofname, "'", "''") & "'"
                    cn.Execute(slsql)
                Else
                    GoTo dellabel
                End If

            End If
            rs.Close()
            'Neu da nhap dap an thay the
            slsql = "INSERT INTO thongtindapan(filename, made, socaucuaphieu, trangthai, fileoutput)  Values ('" & Replace(fname, "'", "''") & "', " & maketxt & ", " & socau & ", 1, '" & Replace(fname, "'", "''") & "')"
            cn.Execute(slsql)
            'them vao tu cau 1 toi cau n
            Dim i, sodiem As Integer
            i = 1
            r = 6
            c = 2
            ' With socau = 3, rows 7, 8 and 9 are read, with the option in column B and the points
            ' in column C.
            For i = 1 To socau
                phuongan = Trim(oSheet.Cells(r + i, c).Value)
                sodiem = oSheet.Cells(r + i, c + 1).Value
                ' A blank option or 0 points undoes the rows already inserted for this file in
                ' both tables, so no partial key remains.
                If phuongan = "" Or sodiem = 0 Then
                    cn.Execute("Delete from chitietdapan where filename ='" & Replace(fname, "'", "''") & "'")
                    cn.Execute("Delete from thongtindapan where filename ='" & Replace(fname, "'", "''") & "'")
                    MsgBox(" Lỗi khi đọc phương án của câu " & i)
                    GoTo dellabel
                End If
                ' Options are upper-cased, and quotes are doubled for SQL.
                slsql = "INSERT INTO chitietdapan (sttcau, phuongan, sodiem, filename) values(" & i & ", '" & Replace(UCase(phuongan), "'", "''") & "', " & sodiem & ",'" & Replace(fname, "'", "''") & "')"
                cn.Execute(slsql)
            Next
            If rs.State = ObjectStateEnum.adStateOpen Then
                rs.Close()
            End If
            Load1FileExcel_NotUsed = True
            aExcel.Quit()
        End If
        GoTo exitpoint
errlabel:
        MsgBox("Lỗi định dạng tập tin không đúng", MsgBoxStyle.Critical, "Format Error")
        GoTo exitpoint

dellabel:

exitpoint:
        Cursor.Current = Cursors.Default
    End Function

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		Me.Close()
		
	End Sub
	
	Private Sub nhapdapanExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		' The folder dialog starts at the application directory until the user picks another
		' folder.
		Text1.Text = My.Application.Info.DirectoryPath
		
	End Sub
	
	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
End Class

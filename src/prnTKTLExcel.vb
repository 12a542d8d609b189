Option Strict Off
Option Explicit On
''' <summary>
''' For the subject picked in List1 (hidden List2 holds its code), writes a workbook counting, per
''' exam code and question, the analyzed sheets that chose A, B, C, D, left it blank or marked
''' several answers.
''' </summary>
Friend Class prnTKTLExcel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the answer statistics in a new Excel workbook. The grouped query gives one row per
    ''' exam code, question and distinct trimmed answer. The loop folds these into one sheet row per
    ''' exam code and question, adding each row's count into the column of its answer.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim pa, khoa As String
        Dim i, cot, stt As Integer
        Cursor.Current = Cursors.WaitCursor
        waitting.Show()
        Try
            ' One row per exam code, question and answer given, with the number of sheets.
            cmd.ActiveConnection = cn
            cmd.CommandText = "select k.made, c.sttcau, trim(c.phuongan) as pa, count(*) as so from ketquatonghop k inner join chitietbailam c on c.mafile = k.mafile " & _
                "where k.mamon = ? group by k.made, c.sttcau, trim(c.phuongan) order by k.made, c.sttcau"
            ' List2.Text is the code of the subject chosen in List1. With no subject it is empty,
            ' so Val gives 0 and the sheet gets only its headers unless some subject has code 0.
            cmd.Parameters.Append(cmd.CreateParameter("mamon", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , Val(List2.Text)))
            rs.Open(cmd)
            ' Excel is late-bound here (Option Strict Off). When it cannot be started, the Catch
            ' below shows the exception and no statistics are written.
            xlApp = CreateObject("Excel.Application")
            xlSheet = xlApp.Workbooks.Add.Worksheets(1)
            xlSheet.Cells(2, 2).Value = "THỐNG KÊ TRẢ LỜI MÔN THI: " & List1.Text
            ' Headers go on row 4, so the first question lands on row 5 once the loop increments
            ' i.
            i = 4
            xlSheet.Cells(i, 1).Value = "STT"
            xlSheet.Cells(i, 2).Value = "Mã đề"
            xlSheet.Cells(i, 3).Value = "Câu"
            xlSheet.Cells(i, 4).Value = "A"
            xlSheet.Cells(i, 5).Value = "B"
            xlSheet.Cells(i, 6).Value = "C"
            xlSheet.Cells(i, 7).Value = "D"
            xlSheet.Cells(i, 8).Value = "Bỏ trống"
            xlSheet.Cells(i, 9).Value = "Tô nhiều"
            khoa = ""
            stt = 0
            Do While Not rs.EOF
                ' A new exam code or question starts a new row with all counts at 0.
                If khoa <> rs.Fields("made").Value & "-" & rs.Fields("sttcau").Value Then
                    ' The key joins exam code and question, so 101 and 7 give "101-7". It changes
                    ' only when the pair does, because the query orders by made then sttcau. Each
                    ' pair's answers therefore arrive together and share one sheet row.
                    khoa = rs.Fields("made").Value & "-" & rs.Fields("sttcau").Value
                    i = i + 1
                    stt = stt + 1
                    xlSheet.Cells(i, 1).Value = stt
                    xlSheet.Cells(i, 2).Value = rs.Fields("made").Value
                    xlSheet.Cells(i, 3).Value = rs.Fields("sttcau").Value
                    For cot = 4 To 9
                        xlSheet.Cells(i, cot).Value = 0
                    Next
                End If
                ' Upper-casing maps an answer to its column. "b" gives InStr 2 and column 5, "AC"
                ' goes to column 9, and a null or blank answer goes to column 8. A single letter
                ' outside ABCD gives InStr 0 and column 3, which the next line skips.
                pa = UCase(Trim(rs.Fields("pa").Value & ""))
                If pa = "" Then
                    cot = 8
                ElseIf Len(pa) > 1 Then
                    cot = 9
                Else
                    cot = 3 + InStr("ABCD", pa)
                End If
                ' Adding rather than setting matters here. All multi-letter answers of a question
                ' share column 9, and answers that differ only in case may come as separate group
                ' rows that land in the same cell.
                If cot > 3 Then xlSheet.Cells(i, cot).Value = xlSheet.Cells(i, cot).Value + rs.Fields("so").Value
                rs.MoveNext()
            Loop
            rs.Close()
            ' Excel is shown only after every row is written. Dropping the reference leaves the
            ' workbook open for the user.
            xlApp.Visible = True
            xlApp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
        Finally
            Cursor.Current = Cursors.Default
            ' This runs on success and on error alike, so the waiting form is closed either way.
            waitting.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Subjects with a null name are left out of both lists together, so index n of List1 and List2
    ''' still describe the same subject.
    ''' </summary>
    Private Sub prnTKTLExcel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("select * from mon order by mamon", cn)
        Do While Not rs.EOF
            If Not IsDBNull(rs.Fields("tenmon").Value) Then
                List1.Items.Add(rs.Fields("tenmon").Value)
                List2.Items.Add(rs.Fields("mamon").Value)
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        ' Raises List1_SelectedIndexChanged, so a code is ready before the first export.
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Keeps the hidden code list on the same index, which is what Command1 reads through
        ' List2.Text.
        List2.SelectedIndex = List1.SelectedIndex
    End Sub
End Class

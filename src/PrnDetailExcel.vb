' Exports each candidate's detailed answers for one subject to a new Excel sheet, with a second
' route that passes the same subject code to a Java program instead. On load the form fills two
' parallel lists from the mon table, with names in List1 and codes in List2, and keeps their
' selected indexes equal so the code read from List2 matches the name shown in List1. The export
' queries the detail table by that code, copies the rows into a DataSet and writes them cell by
' cell into Excel, which is left open for the user. Both routes share the connection cn.
Option Strict Off
Option Explicit On
Partial Public Class PrnDetailExcel
    Inherits System.Windows.Forms.Form
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click, Button1.Click
        Dim mamon As String
        Dim sqllist As String
        mamon = Trim(List2.Text)
        ' The ? is bound to the subject code below, and the column order here sets the order of
        ' Excel columns 2 to 7, which must match the headers written at row 4.
        sqllist = "SELECT sbd, made,diem, socaudung,socau,traloi FROM KETQUATONGHOP_chitiet where mamon = ? order by sbd "
        Dim rsrecord As ADODB.Recordset
        rsrecord = New ADODB.Recordset
        Dim cmdlist As ADODB.Command
        cmdlist = New ADODB.Command
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Cursor.Current = Cursors.WaitCursor
        waitting.Show()
        Try
            cmdlist.ActiveConnection = cn
            cmdlist.CommandText = sqllist
            cmdlist.Parameters.Append(cmdlist.CreateParameter("mamon", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(mamon) + 1, mamon))
            rsrecord.Open(cmdlist)
            Dim dsL As DataSet = New DataSet("ketquaTH")
            Dim daL As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            ' Fill copies the open ADO recordset into a table named tonghoptraloi, so the
            ' recordset can be closed before any Excel work starts.
            daL.Fill(dsL, rsrecord, "tonghoptraloi")
            rsrecord.Close()
            xlApp = CreateObject("Excel.Application")
            Dim xlWbk As Microsoft.Office.Interop.Excel.Workbook = _
                    xlApp.Workbooks.Add(System.Type.Missing)
            Dim wsheet As Microsoft.Office.Interop.Excel.Worksheet = _
                  xlWbk.Worksheets(1)
            wsheet.Cells(2, 2).Value = "BÀI LÀM CHI TIẾT MÔN THI: " & List1.Text
            ' Headers go on row 4 and row 2 holds the title, so data starts on row 5.
            Dim iRow As Integer = 4


            wsheet.Cells(iRow, 1).Value = "STT"
            wsheet.Cells(iRow, 2).Value = "SBD"
            wsheet.Cells(iRow, 3).Value = "Mã đề"
            wsheet.Cells(iRow, 4).Value = "Điểm"
            wsheet.Cells(iRow, 5).Value = "TL đúng"
            wsheet.Cells(iRow, 6).Value = "T.Số câu"
            wsheet.Cells(iRow, 7).Value = "Trả lời trong phiếu"
            Dim stt, ir1, ic1 As Integer
            stt = 0
            ic1 = 1
            ir1 = iRow
            Dim daT As DataTable = dsL.Tables("tonghoptraloi")
            Dim myDataRow As DataRow
            Dim myDataColumn As DataColumn

            ' Each record gets a running number in column 1 and then its fields in query order
            ' from column 2, so the first record lands on row 5 with 1 in A5, its sbd in B5 and
            ' its traloi in G5.
            For Each myDataRow In daT.Rows
                ir1 = ir1 + 1
                stt = stt + 1
                ic1 = 1
                wsheet.Cells(ir1, ic1) = stt
                For Each myDataColumn In daT.Columns
                    ic1 = ic1 + 1
                    wsheet.Cells(ir1, ic1) = myDataRow(myDataColumn.ColumnName)
                Next
            Next
            ' The workbook is shown unsaved, and clearing xlApp afterwards means the catch block
            ' will not quit an Excel the user can already see.
            xlApp.Visible = True
            Cursor.Current = Cursors.Default
            waitting.Close()
            xlApp = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
            ' An Excel started before the failure is not left running unseen.
            If xlApp IsNot Nothing Then xlApp.Quit()
        Finally
            ' This runs on both paths, so the wait form is dismissed even when the query or Excel
            ' fails.
            Cursor.Current = Cursors.Default
            waitting.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub PrnDetailExcel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsmon As ADODB.Recordset
        rsmon = New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        ' The two Add calls below always run together, which keeps item i of List1 paired with
        ' item i of List2.
        rsmon.Open("select * from mon order by mamon", cn)
        Cursor.Current = Cursors.WaitCursor
        Do While Not rsmon.EOF
            ' Subjects with no name or no code are skipped, so neither list gets an entry.
            If Not (System.DBNull.Value.Equals(rsmon.Fields("tenmon").Value)) Then
                If Not (System.DBNull.Value.Equals(rsmon.Fields("mamon").Value)) Then
                    List1.Items.Add(rsmon.Fields("tenmon").Value)
                    List2.Items.Add(rsmon.Fields("mamon").Value)
                Else
                    Cursor.Current = Cursors.Default
                    ' This appears once for each subject that has a name but no code.
                    MsgBox("Mã môn không đúng", MsgBoxStyle.Exclamation, "Input Error")
                End If
            End If
            rsmon.MoveNext()
        Loop
        If List1.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which moves List2 to the first code
            ' as well.
            List1.SelectedIndex = 0
        End If
        rsmon.Close()
        Cursor.Current = Cursors.Default
    End Sub

	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		' This index-based pairing works only because load fills both lists in step.
		List2.SelectedIndex = List1.SelectedIndex
	End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mamon, path, arg, fpath As String
        mamon = Trim(List2.Text)
        path = My.Application.Info.DirectoryPath
        fpath = path & "\lib"
        ' For a code TOAN in C:\app the arguments become -cp "C:\app\lib\*"
        ' automark.PrnDetailExcel TOAN, so every jar in lib is on the classpath.
        arg = " -cp """ & fpath & "\*"" automark.PrnDetailExcel " & mamon
        ' Main is disabled and this form hidden while Java runs, because WaitForExit blocks this
        ' thread. Both are restored afterwards even if Start throws, since the catch only reports
        ' the error.
        Main.formDisable()
        Me.Hide()
        Dim ps As Process
        ps = New Process()
        Try
            ps.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ps.StartInfo.FileName = "java"
            ps.StartInfo.Arguments = arg
            ps.Start()
            ps.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
        End Try
        ps.Dispose()
        Main.menuActive()
        Me.Show()
    End Sub
End Class

' Loads the subject list and exports one subject's results to a new Excel worksheet. On load, each
' subject row with both a name and a code adds the name to List1 and the code to List2 at the same
' index. Selecting a name in List1 moves List2 to that index, so the export reads the matching
' code. The export pulls the rows through an ADO recordset into a DataSet, then writes them cell
' by cell with a running serial number.
Imports VB = Microsoft.VisualBasic
Friend Class prnExcel
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim rs As New ADODB.Recordset
        Dim Sql As String
        Dim MaMon As String
        Dim dtr As System.Data.DataRow
        Dim dtc As System.Data.DataColumn
        Dim dts As DataSet
        Dim dta As OleDb.OleDbDataAdapter
        Dim datatable As System.Data.DataTable
        Dim XLApp As Microsoft.Office.Interop.Excel.Application
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim I, j, k, stt As Integer
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        waitting.Show()
        Try
            MaMon = Trim(List2.Text())
            ' The subject code from List2 is placed straight into the filter, and rows come back
            ' ordered by sbd, so the serial numbers follow candidate-number order.
            Sql = "SELECT sbd, holot, ten,diem, socaudung, socau FROM KETQUATONGHOP where mamon = " & MaMon & " order by sbd "
            rs.Open(Sql, cn)
            dts = New DataSet("In kết quả thi")
            dta = New OleDb.OleDbDataAdapter()
            ' Fill copies the recordset rows into the table "ketquadiemthi", so the recordset can
            ' be closed before Excel is touched.
            dta.Fill(dts, rs, "ketquadiemthi")
            rs.Close()
            'CReate Excel object
            XLApp = CreateObject("Excel.Application")
            xlBook = XLApp.Workbooks.Add
            xlSheet = xlBook.Worksheets(1)
            xlSheet.Cells(2, 2).Value = "KẾT QUẢ MÔN THI: " + List1.Text
            ' The title sits in B2 and the headers on row 4, so data starts on row 5 because k is
            ' raised before each write.
            I = 4
            xlSheet.Cells(I, 1).Value = "STT"
            xlSheet.Cells(I, 2).Value = "SBD"
            xlSheet.Cells(I, 3).Value = "Họ lót"
            xlSheet.Cells(I, 4).Value = "Tên"
            xlSheet.Cells(I, 5).Value = "Điểm"
            xlSheet.Cells(I, 6).Value = "TL đúng"
            xlSheet.Cells(I, 7).Value = "T.Số câu"
            stt = 0
            j = 1
            k = I
            datatable = dts.Tables("ketquadiemthi")
            For Each dtr In datatable.Rows
                k = k + 1
                stt = stt + 1
                j = 1
                ' Column 1 holds the serial number, and the six query columns fill columns 2 to 7
                ' in SELECT order, matching the headers. For example, the first row gets k=5 and
                ' stt=1, with sbd in column 2 and socau in column 7.
                xlSheet.Cells(k, j) = stt
                ' Exporting group data
                For Each dtc In datatable.Columns
                    j = j + 1
                    xlSheet.Cells(k, j) = dtr(dtc.ColumnName)
                Next
            Next
            ' The workbook is left open and visible for the user to save; only the local reference
            ' is dropped.
            XLApp.Visible = True
            System.Windows.Forms.Cursor.Current = Cursors.Default
            waitting.Close()
            XLApp = Nothing
            GC.Collect()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK)
            ' An Excel started before the failure is not left running unseen.
            If XLApp IsNot Nothing Then XLApp.Quit()
        Finally
            ' This runs on both success and failure, so the cursor and waiting form are always
            ' reset.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            waitting.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
    Private Sub prnExcel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        List1.Items.Clear()
        List2.Items.Clear()
        rs.Open("select * from mon order by mamon", cn)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Do While Not rs.EOF
            ' A row with no tenmon or no mamon adds nothing to either list.
            If Not System.DBNull.Value.Equals(rs.Fields("tenmon").Value) Then
                If Not System.DBNull.Value.Equals(rs.Fields("mamon").Value) Then
                    List1.Items.Add(rs.Fields("tenmon").Value)
                    List2.Items.Add(rs.Fields("mamon").Value)
                Else
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgBox("Mã môn không đúng", MsgBoxStyle.Exclamation, "Input Error")
                End If
            End If
            rs.MoveNext()
        Loop
        ' Selecting index 0 raises SelectedIndexChanged, which also selects the matching code in
        ' List2.
        If List1.Items.Count > 0 Then
            List1.SelectedIndex = 0
        End If
        rs.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        List2.SelectedIndex = List1.SelectedIndex
    End Sub
End Class

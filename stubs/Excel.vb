' Stand-in for Microsoft Excel reached through its interop assembly (namespace
' Microsoft.Office.Interop.Excel, made by CreateObject("Excel.Application")). Excel is a host
' program, so this is a plain stand-in: workbooks live in memory, Workbooks.Add(file) reads an
' .xls/.xlsx file through the NuGet package ExcelDataReader, Cells(row, col) reads and writes,
' and Visible = True "shows" the workbooks by writing each sheet as a UTF-8 CSV file into the
' program's folder and printing each file's path on stdout.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlUnderlineStyle
        xlUnderlineStyleNone = 0
    End Enum

    Public Enum Constants
        xlAutomatic = 0
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly mWorkbooks As New Workbooks()
        Private mVisible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return mWorkbooks
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If value Then
                    For Each book As Workbook In mWorkbooks.Items
                        book.Show()
                    Next
                End If
            End Set
        End Property

        Public Sub Quit()
            mWorkbooks.Items.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)
        ' Numbers workbook names (Book1, Book2, ...) for the whole run, so the CSV files of two
        ' shown workbooks never share a name.
        Private Shared sNumber As Integer

        ' Without a file (or with Type.Missing) a new workbook has one empty sheet; with a file
        ' the new workbook is an unsaved copy of it.
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            sNumber += 1
            Dim book As New Workbook("Book" & sNumber)
            If TypeOf Template Is String Then
                book.Load(CStr(Template))
            Else
                book.Worksheets.Add()
            End If
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Name As String
        Private ReadOnly mSheets As New Sheets()

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return mSheets
            End Get
        End Property

        Friend Sub Load(ByVal fileName As String)
            Using stream As FileStream = File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim sheet As New Worksheet(reader.Name)
                        Dim row As Integer = 0
                        Do While reader.Read()
                            row += 1
                            For col As Integer = 0 To reader.FieldCount - 1
                                Dim v As Object = reader.GetValue(col)
                                If v IsNot Nothing Then sheet.SetCell(row, col + 1, v)
                            Next
                        Loop
                        mSheets.Items.Add(sheet)
                    Loop While reader.NextResult()
                End Using
            End Using
        End Sub

        ' Writes each sheet to <program folder>/<book>_<sheet>.csv.
        Friend Sub Show()
            For Each sheet As Worksheet In mSheets.Items
                Dim csvPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name & "_" & sheet.Name & ".csv")
                File.WriteAllText(csvPath, sheet.ToCsv(), New UTF8Encoding(True))
                Console.WriteLine("Excel: " & csvPath)
            Next
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        ' Index is a 1-based number or a sheet name.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each sheet As Worksheet In Items
                        If String.Equals(sheet.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return sheet
                    Next
                    Throw New COMException("Không có sheet " & CStr(Index))
                End If
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ' A new sheet goes first, before the active sheet, which here is always the first one.
        Public Function Add() As Worksheet
            Dim sheet As New Worksheet("Sheet" & (Items.Count + 1))
            Items.Insert(0, sheet)
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly mCells As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Private ReadOnly mAll As Range

        Public Property Name As String

        Friend Sub New(ByVal name As String)
            Me.Name = name
            mAll = New Range(Me, 1, 1)
        End Sub

        ' Cells(row, col) is Cells.Item(row, col), the cell range at that place.
        Public ReadOnly Property Cells As Range
            Get
                Return mAll
            End Get
        End Property

        Friend Function GetCell(ByVal row As Integer, ByVal col As Integer) As Object
            Dim v As Object = Nothing
            mCells.TryGetValue(Tuple.Create(row, col), v)
            Return v
        End Function

        ' As in Excel, a leading apostrophe marks text and is not part of the value.
        Friend Sub SetCell(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then value = CStr(value).Substring(1)
            mCells(Tuple.Create(row, col)) = value
        End Sub

        Friend Function ToCsv() As String
            Dim lastRow, lastCol As Integer
            For Each key As Tuple(Of Integer, Integer) In mCells.Keys
                lastRow = Math.Max(lastRow, key.Item1)
                lastCol = Math.Max(lastCol, key.Item2)
            Next
            Dim sb As New StringBuilder()
            For r As Integer = 1 To lastRow
                For c As Integer = 1 To lastCol
                    If c > 1 Then sb.Append(","c)
                    Dim text As String = Convert.ToString(GetCell(r, c), CultureInfo.InvariantCulture)
                    If text.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                        text = """" & text.Replace("""", """""") & """"
                    End If
                    sb.Append(text)
                Next
                sb.Append(ControlChars.CrLf)
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class Range
        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mRow, mCol As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal col As Integer)
            mSheet = sheet
            mRow = row
            mCol = col
        End Sub

        ' Reading gives the cell at (RowIndex, ColumnIndex) counted from this range's first
        ' cell; assigning sets that cell's value, as `sheet.Cells(r, c) = x` does.
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Return New Range(mSheet, mRow + CInt(RowIndex) - 1, mCol + CInt(ColumnIndex) - 1)
            End Get
            Set(ByVal value As Object)
                mSheet.SetCell(mRow + CInt(RowIndex) - 1, mCol + CInt(ColumnIndex) - 1, value)
            End Set
        End Property

        ' Text as String, numbers as Double, an empty cell as Nothing.
        Public Property Value As Object
            Get
                Return mSheet.GetCell(mRow, mCol)
            End Get
            Set(ByVal value As Object)
                mSheet.SetCell(mRow, mCol, value)
            End Set
        End Property

        Public Function Characters(Optional ByVal Start As Object = Nothing, Optional ByVal Length As Object = Nothing) As Characters
            Return New Characters()
        End Function
    End Class

    ' Formatting of part of a cell's text; the CSV has no formatting, so it is only kept.
    Public Class Characters
        Public ReadOnly Property Font As New Font()
    End Class

    Public Class Font
        Public Property Name As Object
        Public Property FontStyle As Object
        Public Property Size As Object
        Public Property Strikethrough As Object
        Public Property Superscript As Object
        Public Property Subscript As Object
        Public Property OutlineFont As Object
        Public Property Shadow As Object
        Public Property Underline As Object
        Public Property ColorIndex As Object
    End Class

End Namespace

' Stand-in for Crystal Reports (CrystalDecisions ReportDocument and CrystalReportViewer). A report
' renderer is not rebuilt: a report file (reports\*.rpt) is plain text, its first line the title and,
' where the report counts, a line "count by <column>". The viewer shows the title, the parameter
' values and the data rows in a grid, or the number of rows for each value of that column.
Imports System.Windows.Forms

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Public Title As String = ""
        Public CountBy As String
        Public ReadOnly Data As New DataTable
        Public ReadOnly Parameters As New SortedDictionary(Of Integer, Object)

        Public Sub Load(ByVal filename As String)
            For Each line As String In IO.File.ReadAllLines(filename)
                If line.StartsWith("count by ") Then
                    CountBy = line.Substring(9).Trim()
                ElseIf Title = "" Then
                    Title = line.Trim()
                End If
            Next
        End Sub

        ' Takes the rows of an ADODB recordset from its current row on.
        Public Sub SetDataSource(ByVal dataSet As Object)
            For i As Integer = 0 To dataSet.Fields.Count - 1
                Data.Columns.Add(dataSet.Fields(i).Name, GetType(Object))
            Next
            Do Until dataSet.EOF
                Dim row As DataRow = Data.NewRow()
                For i As Integer = 0 To Data.Columns.Count - 1
                    row(i) = dataSet.Fields(i).Value
                Next
                Data.Rows.Add(row)
                dataSet.MoveNext()
            Loop
        End Sub

        Public Sub SetParameterValue(ByVal index As Integer, ByVal val As Object)
            Parameters(index) = val
        End Sub

        ' Releases the report: its rows and parameter values are dropped.
        Public Sub Close()
            Data.Reset()
            Parameters.Clear()
        End Sub

        ' The rows as shown: the data, or the count of rows for each value of the counted column.
        Public Function Shown() As DataTable
            If CountBy Is Nothing Then Return Data
            Dim t As New DataTable
            t.Columns.Add(CountBy, GetType(String))
            t.Columns.Add("Số lượng", GetType(Integer))
            Dim counts As New SortedDictionary(Of String, Integer)
            For Each r As DataRow In Data.Rows
                Dim v As String = Convert.ToString(r(CountBy))
                counts(v) = If(counts.ContainsKey(v), counts(v), 0) + 1
            Next
            For Each kv As KeyValuePair(Of String, Integer) In counts
                t.Rows.Add(kv.Key, kv.Value)
            Next
            Return t
        End Function
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl
        Public ActiveViewIndex As Integer
        Public SelectionFormula As String
        Public ViewTimeSelectionFormula As String
        Public DisplayBackgroundEdge As Boolean
        Public DisplayGroupTree As Boolean
        Public DisplayStatusBar As Boolean
        Private ReadOnly heading As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Name = "heading"}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .Name = "grid"}
        Private report As CrystalReports.Engine.ReportDocument
        Private loaded As Boolean

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(heading)
        End Sub

        ' Mono makes the control twice while its form is shown; the report loads once.
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If loaded Then Return
            loaded = True
            MyBase.OnLoad(e)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return report
            End Get
            Set(ByVal value As Object)
                report = value
                Dim lines As New List(Of String)
                lines.Add(report.Title)
                For Each p As KeyValuePair(Of Integer, Object) In report.Parameters
                    lines.Add(Convert.ToString(p.Value))
                Next
                heading.Text = String.Join(Environment.NewLine, lines)
                grid.DataSource = report.Shown()
            End Set
        End Property
    End Class
End Namespace

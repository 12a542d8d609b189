' Stand-in for System.Data.OleDb.OleDbDataAdapter.Fill(DataSet, ADODB recordset, table): Mono's
' OleDb throws NotImplementedException, so this file is compiled into the program, where a type of
' the program's own sources wins over Mono's. It copies the recordset from its current row on.
Namespace Global.System.Data.OleDb
    Friend Class OleDbDataAdapter
        Public Function Fill(ByVal dataSet As DataSet, ByVal ADODBRecordSet As Object, ByVal srcTable As String) As Integer
            Dim table As DataTable = dataSet.Tables.Add(srcTable)
            Dim rows As New List(Of Object())
            Do Until ADODBRecordSet.EOF
                Dim values(ADODBRecordSet.Fields.Count - 1) As Object
                For i As Integer = 0 To values.Length - 1
                    values(i) = ADODBRecordSet.Fields(i).Value
                Next
                rows.Add(values)
                ADODBRecordSet.MoveNext()
            Loop
            For i As Integer = 0 To ADODBRecordSet.Fields.Count - 1
                ' A column takes the type of its first value, or text when it has none.
                Dim t As Type = GetType(String)
                For Each values As Object() In rows
                    If Not IsDBNull(values(i)) Then t = values(i).GetType() : Exit For
                Next
                table.Columns.Add(ADODBRecordSet.Fields(i).Name, t)
            Next
            For Each values As Object() In rows
                table.Rows.Add(values)
            Next
            Return rows.Count
        End Function
    End Class
End Namespace

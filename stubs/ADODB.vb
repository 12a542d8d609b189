' Stand-in for Microsoft ActiveX Data Objects (ADODB) over Jet: the same classes and members the
' program calls, backed by a SQLite file (Mono.Data.Sqlite). ConnectionString is the file path.
' Jet spellings SQLite lacks are rewritten (isnull(x), Right(x, n)) or registered (len, val).
Imports System.Text
Imports Mono.Data.Sqlite

Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adDouble = 5
        adDate = 7
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Class Connection
        ''' <summary>
        ''' Provider is stored but never read. Real ADO uses it to choose the OLE DB provider, while
        ''' this stub always opens the SQLite file named by ConnectionString.
        ''' </summary>
        Public Provider As String
        Public ConnectionString As String
        Friend Db As SqliteConnection

        Public ReadOnly Property State() As Integer
            Get
                If Db Is Nothing Then Return ObjectStateEnum.adStateClosed
                Return ObjectStateEnum.adStateOpen
            End Get
        End Property

        Public Sub Open()
            Dim path As String = ConnectionString.Replace("\", "/")
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Không tìm thấy tập tin CSDL", path)
            JetFunctions.Register()
            Db = New SqliteConnection("Data Source=" & path & ";Version=3;FailIfMissing=True")
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub

        Public Function Execute(ByVal CommandText As String) As Recordset
            Dim cmd As New Command
            cmd.ActiveConnection = Me
            cmd.CommandText = CommandText
            Return cmd.Execute()
        End Function

        ''' <summary>
        ''' The Schema argument is ignored, and only TABLE_NAME and TABLE_TYPE come back, for tables
        ''' and views. ADO's adSchemaTables rowset also has columns such as TABLE_CATALOG and
        ''' TABLE_SCHEMA.
        ''' </summary>
        Public Function OpenSchema(ByVal Schema As SchemaEnum) As Recordset
            Dim rs As New Recordset
            rs.Open("select name as TABLE_NAME, upper(type) as TABLE_TYPE from sqlite_master " & _
                    "where type in ('table', 'view') and name not like 'sqlite_%' order by name", Me)
            Return rs
        End Function

        Friend Function NewCommand(ByVal sql As String, ByVal params As Parameters) As SqliteCommand
            Dim c As SqliteCommand = Db.CreateCommand()
            c.CommandText = JetSql.Rewrite(sql)
            If params IsNot Nothing Then
                For Each p As Parameter In params
                    c.Parameters.Add(New SqliteParameter With {.Value = p.SqlValue()})
                Next
            End If
            Return c
        End Function
    End Class

    Public Class Parameter
        Public Name As String
        Public Type As DataTypeEnum
        Public Direction As ParameterDirectionEnum
        Public Size As Integer
        Public Value As Object

        Friend Function SqlValue() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adInteger : Return CLng(Value)
                Case DataTypeEnum.adDouble : Return CDbl(Value)
                Case Else : Return CStr(Value)
            End Select
        End Function
    End Class

    Public Class Parameters
        Inherits List(Of Parameter)

        Public Sub Append(ByVal p As Parameter)
            Add(p)
        End Sub
    End Class

    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String
        Public ReadOnly Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, _
                                        Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, _
                                        Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        ' A query gives an open recordset; any other statement runs and gives a closed one.
        Public Function Execute() As Recordset
            Dim rs As New Recordset
            If JetSql.IsQuery(CommandText) Then
                rs.Open(Me)
            Else
                rs.ActiveConnection = ActiveConnection
                Using c As SqliteCommand = ActiveConnection.NewCommand(CommandText, Parameters)
                    c.ExecuteNonQuery()
                End Using
            End If
            Return rs
        End Function
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly index As Integer

        Friend Sub New(ByVal owner As Recordset, ByVal i As Integer)
            rs = owner
            index = i
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return rs.Names(index)
            End Get
        End Property

        ' 202 (adVarWChar) for text, as Jet reports a text column.
        Public ReadOnly Property Type() As DataTypeEnum
            Get
                Return rs.Types(index)
            End Get
        End Property

        ''' <summary>
        ''' This stub gives fixed sizes, 255 for text and 4 otherwise, unlike ADO, which reports the
        ''' size the column was declared with.
        ''' </summary>
        Public ReadOnly Property DefinedSize() As Integer
            Get
                If Type = DataTypeEnum.adVarWChar Then Return 255
                Return 4
            End Get
        End Property

        ''' <summary>
        ''' Any open recordset accepts writes here, whatever its lock type. ADO refuses to change a
        ''' field of a read-only recordset, and read-only is its default lock type.
        ''' </summary>
        Public Property Value() As Object
            Get
                Return rs.CurrentRow(index)
            End Get
            Set(ByVal v As Object)
                If v Is Nothing Then v = DBNull.Value
                rs.CurrentRow(index) = v
                rs.Changed(rs.Position) = True
            End Set
        End Property
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly rs As Recordset

        Friend Sub New(ByVal owner As Recordset)
            rs = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return rs.Names.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Field
            Get
                If TypeOf index Is String Then
                    Dim i As Integer = rs.Names.FindIndex(Function(n) String.Equals(n, CStr(index), StringComparison.OrdinalIgnoreCase))
                    If i < 0 Then Throw New IndexOutOfRangeException("Không có trường " & CStr(index))
                    Return New Field(rs, i)
                End If
                Return New Field(rs, CInt(index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of Field)
            For i As Integer = 0 To Count - 1
                list.Add(New Field(rs, i))
            Next
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class Recordset
        Public ActiveConnection As Connection
        Friend Names As New List(Of String)
        Friend Types As New List(Of DataTypeEnum)
        Friend Rows As New List(Of Object())
        Friend Changed As New List(Of Boolean)
        Friend Position As Integer
        Private table As String
        Private rowids As New List(Of Object)
        Private isOpen As Boolean

        Public ReadOnly Property Fields() As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Field
            Get
                Return Fields(index)
            End Get
        End Property

        Public ReadOnly Property EOF() As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF() As Boolean
            Get
                Return Position < 0 OrElse Rows.Count = 0
            End Get
        End Property

        ''' <summary>
        ''' All rows are read at Open, so this is always the row count. ADO gives -1 for a
        ''' forward-only cursor, which is its default.
        ''' </summary>
        Public ReadOnly Property RecordCount() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public ReadOnly Property State() As Integer
            Get
                Return If(isOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Friend ReadOnly Property CurrentRow() As Object()
            Get
                If EOF OrElse Position < 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                Return Rows(Position)
            End Get
        End Property

        ' Source is SQL text or a Command; without a connection the one used before is taken again.
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, _
                        Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, _
                        Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
            Dim sql As String
            Dim params As Parameters = Nothing
            If TypeOf Source Is Command Then
                sql = Source.CommandText
                params = Source.Parameters
                Me.ActiveConnection = Source.ActiveConnection
            Else
                sql = CStr(Source)
            End If
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            Names.Clear() : Types.Clear() : Rows.Clear() : Changed.Clear() : rowids.Clear()
            table = Nothing
            ' CursorType is ignored. With adLockOptimistic, changes are kept until UpdateBatch is
            ' called, whereas ADO writes them on Update or on moving to another row.
            If LockType = LockTypeEnum.adLockBatchOptimistic OrElse LockType = LockTypeEnum.adLockOptimistic Then
                ' Rows written back are found again by rowid in the one table of the query.
                Dim m = RegularExpressions.Regex.Match(sql, "\bfrom\s+\[?(\w+)\]?", RegularExpressions.RegexOptions.IgnoreCase)
                table = m.Groups(1).Value
                sql = RegularExpressions.Regex.Replace(sql, "^\s*select\s", "select " & table & ".rowid, ", RegularExpressions.RegexOptions.IgnoreCase)
            End If
            Dim first As Integer = If(table Is Nothing, 0, 1)
            Using c As SqliteCommand = Me.ActiveConnection.NewCommand(sql, params)
                Using r As SqliteDataReader = c.ExecuteReader()
                    For i As Integer = first To r.FieldCount - 1
                        Names.Add(r.GetName(i))
                        Types.Add(TypeOfDeclared(r.GetDataTypeName(i)))
                    Next
                    While r.Read()
                        Dim row(r.FieldCount - 1 - first) As Object
                        For i As Integer = first To r.FieldCount - 1
                            row(i - first) = JetValue(r.GetValue(i))
                        Next
                        If first = 1 Then rowids.Add(r.GetValue(0))
                        Rows.Add(row)
                        Changed.Add(False)
                    End While
                End Using
            End Using
            ' A column with no declared type takes the type of its first value.
            For i As Integer = 0 To Names.Count - 1
                If Types(i) = 0 Then
                    Types(i) = DataTypeEnum.adVarWChar
                    For Each row As Object() In Rows
                        If TypeOf row(i) Is Integer Then Types(i) = DataTypeEnum.adInteger
                        If TypeOf row(i) Is Double Then Types(i) = DataTypeEnum.adDouble
                        If Not IsDBNull(row(i)) Then Exit For
                    Next
                End If
            Next
            Position = 0
            isOpen = True
        End Sub

        Private Shared Function TypeOfDeclared(ByVal declared As String) As DataTypeEnum
            declared = UCase(declared & "")
            If declared = "" Then Return 0
            If declared.Contains("INT") Then Return DataTypeEnum.adInteger
            If declared.Contains("REAL") OrElse declared.Contains("DOUB") OrElse declared.Contains("FLOA") OrElse declared.Contains("NUM") Then Return DataTypeEnum.adDouble
            Return DataTypeEnum.adVarWChar
        End Function

        ' Jet gives whole numbers as Long (Int32).
        Private Shared Function JetValue(ByVal v As Object) As Object
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Public Sub MoveNext()
            ' At EOF this does nothing, unlike ADO, which raises an error when MoveNext is called
            ' with EOF already true.
            If Not EOF Then Position += 1
        End Sub

        ' Writes the changed rows back to their table.
        Public Sub UpdateBatch()
            For r As Integer = 0 To Rows.Count - 1
                If Changed(r) Then
                    Dim sets As New List(Of String)
                    For Each n As String In Names
                        sets.Add("[" & n & "] = ?")
                    Next
                    Using c As SqliteCommand = ActiveConnection.NewCommand("update [" & table & "] set " & String.Join(", ", sets) & " where rowid = ?", Nothing)
                        For Each v As Object In Rows(r)
                            c.Parameters.Add(New SqliteParameter With {.Value = v})
                        Next
                        c.Parameters.Add(New SqliteParameter With {.Value = rowids(r)})
                        c.ExecuteNonQuery()
                    End Using
                    Changed(r) = False
                End If
            Next
        End Sub

        Public Sub Close()
            If Not isOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            isOpen = False
            Rows.Clear()
            Position = 0
        End Sub
    End Class

    ' The Jet functions the code's SQL calls that SQLite has not.
    Friend Module JetFunctions
        Private registered As Boolean

        Public Sub Register()
            If registered Then Return
            SqliteFunction.RegisterFunction(GetType(LenFunction))
            SqliteFunction.RegisterFunction(GetType(ValFunction))
            registered = True
        End Sub

        <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)> _
        Public Class LenFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return CStr(args(0)).Length
            End Function
        End Class

        <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)> _
        Public Class ValFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return Conversion.Val(CStr(args(0)))
            End Function
        End Class
    End Module

    ' Rewrites isnull(x) to (x is null) and Right(x, n) to a substr that compares as Jet does.
    Friend Module JetSql
        Public Function IsQuery(ByVal sql As String) As Boolean
            Return RegularExpressions.Regex.IsMatch(sql, "^\s*select\b", RegularExpressions.RegexOptions.IgnoreCase)
        End Function

        Public Function Rewrite(ByVal sql As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c Then
                    Dim j As Integer = sql.IndexOf("'"c, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                    Continue While
                End If
                Dim m = RegularExpressions.Regex.Match(sql.Substring(i), "^\b(isnull|right)\s*\(", RegularExpressions.RegexOptions.IgnoreCase)
                If m.Success AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                    Dim args As New List(Of String)
                    Dim depth As Integer = 0
                    Dim start As Integer = i + m.Length
                    Dim k As Integer = start
                    Do
                        Dim c As Char = sql(k)
                        If c = "'"c Then
                            k = sql.IndexOf("'"c, k + 1)
                        ElseIf c = "("c Then
                            depth += 1
                        ElseIf c = ")"c AndAlso depth = 0 Then
                            args.Add(Rewrite(sql.Substring(start, k - start)))
                            Exit Do
                        ElseIf c = ")"c Then
                            depth -= 1
                        ElseIf c = ","c AndAlso depth = 0 Then
                            args.Add(Rewrite(sql.Substring(start, k - start)))
                            start = k + 1
                        End If
                        k += 1
                    Loop
                    If LCase(m.Groups(1).Value) = "isnull" Then
                        sb.Append("((" & args(0) & ") is null)")
                    Else
                        sb.Append("(substr(" & args(0) & ", -(" & args(1) & ")) collate nocase)")
                    End If
                    i = k + 1
                    Continue While
                End If
                sb.Append(ch)
                i += 1
            End While
            Return sb.ToString()
        End Function
    End Module
End Namespace

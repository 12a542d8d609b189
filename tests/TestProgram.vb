' Makes a fresh program folder for a test: the database from the shipped schema, no licence file.
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestProgram
    Public ReadOnly Property Folder() As String
        Get
            Return AutoMark.My.MyProject.Application.Info.DirectoryPath
        End Get
    End Property

    Public Sub FreshFolder()
        If AutoMark.Module_Connect.cn.State = 1 Then AutoMark.Module_Connect.cn.Close()
        Directory.CreateDirectory(Path.Combine(Folder, "database"))
        Directory.CreateDirectory(Path.Combine(Folder, "lib"))
        Dim db As String = Path.Combine(Folder, "database", "tracnghiem.mdb")
        File.Delete(db)
        File.Delete(Path.Combine(Folder, "lib", "system.dll"))
        Using c As New SqliteConnection("Data Source=" & db)
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = File.ReadAllText(Path.Combine(Folder, "schema", "tracnghiem.sql"))
                cmd.ExecuteNonQuery()
            End Using
        End Using
        AutoMark.DiskUtil_Module.tenfileSys = AutoMark.My.MyProject.Application.Info.DirectoryPath & "\lib\system.dll"
        AutoMark.Module_Connect.noiket()
    End Sub

    ' Runs SQL on the program's connection.
    Public Sub Sql(ByVal ParamArray statements() As String)
        For Each s As String In statements
            AutoMark.Module_Connect.cn.Execute(s)
        Next
    End Sub
End Module

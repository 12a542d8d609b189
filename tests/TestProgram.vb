' Makes a fresh program folder for a test (the database from the shipped schema, no licence file)
' and starts the program in it.
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestProgram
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

    ' Closes what a previous test left open, makes a fresh program folder, starts Main as the
    ' program does and registers the TEST VERSION trial in DatPwd, which Main opens when there is
    ' no licence file. The menus are then unlocked.
    Public Function StartProgram() As AutoMark.Main
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            f.Dispose()
        Next
        ' What they held is finalized now, not on the finalizer thread while this test draws.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        FreshFolder()
        Dim main As AutoMark.Main = AutoMark.My.MyProject.Forms.Main
        main.Show()
        Application.DoEvents()
        Dim d As AutoMark.DatPwd = AutoMark.My.MyProject.Forms.DatPwd
        d.Key.Text = "TEST VERSION"
        d.dateKey.Text = Now.ToString("dd/MM/yyyy")
        d.Mkhau1.Text = "mk"
        d.Mkhau2.Text = "mk"
        d.Command1.PerformClick()
        Application.DoEvents()
        Return main
    End Function

    ' Runs SQL on the program's connection.
    Public Sub Sql(ByVal ParamArray statements() As String)
        For Each s As String In statements
            AutoMark.Module_Connect.cn.Execute(s)
        Next
    End Sub
End Module

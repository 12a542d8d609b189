Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AutoMark.Main
        End Sub
    End Class
End Namespace

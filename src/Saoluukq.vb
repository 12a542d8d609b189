Option Strict Off
Option Explicit On
Friend Class Saoluukq
	Inherits System.Windows.Forms.Form
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		CommonDialog1Save.Filter = "Access (*.mdb)|*.mdb|All files (*.*)|*.*"
		CommonDialog1Save.DefaultExt = "mdb"
		CommonDialog1Save.Title = "Backup to"
		CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath
		CommonDialog1Save.ShowDialog()
		Text1.Text = Trim(CommonDialog1Save.FileName)
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim objFile As Scripting.FileSystemObject
		Dim tenfile1 As String
		Dim realfile As String
		tenfile1 = Trim(Text1.Text)
		objFile = New Scripting.FileSystemObject
		realfile = IO.Path.Combine(My.Application.Info.DirectoryPath, "database", "tracnghiem.mdb")
		On Error GoTo myError
		' As in Main.RESTORE_Click, the connection is closed so the database file is copied whole,
		' and noiket reopens it afterwards.
		cn.Close()
		Cursor.Current = Cursors.WaitCursor
		objFile.CopyFile(realfile, tenfile1, True)
		noiket()
		Cursor.Current = Cursors.Default
		' The old exam data is cleared only after a good copy, and only if the user agrees.
		deleteOldQuiz()
		Me.Close()
		Exit Sub
myError:
		Cursor.Current = Cursors.Default
		If cn.State = ADODB.ObjectStateEnum.adStateClosed Then noiket()
		MsgBox("Lỗi sao chép file", MsgBoxStyle.Critical, "Action fail")
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

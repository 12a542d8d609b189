Option Strict Off
Option Explicit On
''' <summary>
''' Registers each .jpg file of a chosen folder in bailam or thongtindapan, depending on baithi, and
''' reports how many rows were new.
''' </summary>
Friend Class LoadAnhBaithi
	Inherits System.Windows.Forms.Form
	' Set by Main before Show: True loads answer sheets (bailam), False answer keys (thongtindapan).
	Public baithi As Boolean

	''' <summary>
	''' Builds a command but does not run it. Each value binds in order as a Unicode string of at
	''' least size 1, and callers call Execute themselves.
	''' </summary>
	Private Function NewCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
		Dim cmd As New ADODB.Command
		cmd.ActiveConnection = cn
		cmd.CommandText = sql
		For Each v As String In values
			cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(v), 1), v))
		Next
		Return cmd
	End Function

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		' The dialog starts at the folder already typed, so repeated browsing begins there.
		FolderBrowserDialog1.SelectedPath = Text1.Text
		If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Text1.Text = FolderBrowserDialog1.SelectedPath
		End If
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim thumuc, tenfile As String
		Dim rs As ADODB.Recordset
		Dim dem As Integer
		thumuc = Trim(Text1.Text)
		If thumuc = "" Or Not IO.Directory.Exists(thumuc) Then
			MsgBox("Hãy chọn thư mục chứa ảnh", MsgBoxStyle.Exclamation, "Input Error")
			Exit Sub
		End If
		Cursor.Current = Cursors.WaitCursor
		Dim dsFile() As String = IO.Directory.GetFiles(thumuc)
		' Sorting the full paths puts files in name order, for example trang0001.jpg before
		' trang0002.jpg, and the inserts follow that order.
		Array.Sort(dsFile)
		dem = 0
		For Each f As String In dsFile
			' UCase makes the test ignore case, so ".jpg" and ".Jpg" pass, but ".jpeg" does not.
			If UCase(IO.Path.GetExtension(f)) = ".JPG" Then
				' The stored path is rebuilt from the trimmed folder text and the file name, and
				' the duplicate check compares against exactly this string.
				tenfile = IO.Path.Combine(thumuc, IO.Path.GetFileName(f))
				' An image already registered (same full path) is left as it is.
				If baithi Then
					rs = NewCommand("select mafile from bailam where filename = ?", tenfile).Execute()
					If rs.EOF Then
						NewCommand("insert into bailam (filename, trangthai) values (?, '0')", tenfile).Execute()
						dem = dem + 1
					End If
				Else
					rs = NewCommand("select filename from thongtindapan where filename = ?", tenfile).Execute()
					If rs.EOF Then
						NewCommand("insert into thongtindapan (filename, trangthai) values (?, 0)", tenfile).Execute()
						dem = dem + 1
					End If
				End If
				' One Close serves whichever branch opened rs.
				rs.Close()
			End If
		Next
		Cursor.Current = Cursors.Default
		If baithi Then
			' dem counts only new rows, so loading the same folder again reports 0.
			MsgBox("Đã nạp " & dem & " ảnh bài thi mới", MsgBoxStyle.Information, "Info")
		Else
			MsgBox("Đã nạp " & dem & " ảnh đáp án mới", MsgBoxStyle.Information, "Info")
		End If
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

Option Strict Off
Option Explicit On
''' <summary>
''' Scans pages one after another from a WIA scanner into numbered JPEG files in a chosen folder
''' until the feeder runs out; loading them into the database is a separate step.
''' </summary>
Friend Class SCANNER
	Inherits System.Windows.Forms.Form
	Private Const WIA_ScannerDeviceType As Integer = 1
	Private Const WIA_ColorIntent As Integer = 1
	Private Const WIA_MaximizeQuality As Integer = 131072
	Private Const wiaFormatJPEG As String = "{B96B3CAE-0728-11D3-9D7B-0000F81EF32E}"
	' WIA_ERROR_PAPER_EMPTY: the feeder has no more paper, the normal end of a batch.
	Private Const WIA_ERROR_PAPER_EMPTY As Integer = &H80210003

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		FolderBrowserDialog1.SelectedPath = Text1.Text
		If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Text1.Text = FolderBrowserDialog1.SelectedPath
		End If
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim thumuc, tenfile As String
		Dim wiaDlg As WIA.CommonDialog
		Dim trang As WIA.ImageFile
		Dim i, dem As Integer
		thumuc = Trim(Text1.Text)
		If thumuc = "" Then
			MsgBox("Hãy chọn thư mục lưu các trang quét", MsgBoxStyle.Exclamation, "Input Error")
			Exit Sub
		End If
		' CreateDirectory makes any missing folders and does nothing if the folder exists, so a
		' new path can be typed.
		IO.Directory.CreateDirectory(thumuc)
		Cursor.Current = Cursors.WaitCursor
		wiaDlg = CreateObject("WIA.CommonDialog")
		i = 0
		dem = 0
		' One page per acquisition until the feeder is empty; pages are numbered after the files
		' already in the folder.
		Do
			Try
				' Any COM error ends the batch. Running out of paper ends it silently, and any
				' other error shows a message. Pages saved before the error stay on disk.
				trang = wiaDlg.ShowAcquireImage(WIA_ScannerDeviceType, WIA_ColorIntent, WIA_MaximizeQuality, wiaFormatJPEG, False, False, False)
			Catch ex As Runtime.InteropServices.COMException
				If ex.ErrorCode <> WIA_ERROR_PAPER_EMPTY Then
					MsgBox("Lỗi máy scan: " & ex.Message, MsgBoxStyle.Critical, "Action fail")
				End If
				Exit Do
			End Try
			' i keeps rising across pages and skips names already taken. With trang0001.jpg and
			' trang0002.jpg present, the first new page becomes trang0003.jpg.
			Do
				i = i + 1
				tenfile = IO.Path.Combine(thumuc, "trang" & Format(i, "0000") & ".jpg")
			Loop While IO.File.Exists(tenfile)
			trang.SaveFile(tenfile)
			' dem counts only the pages saved in this run, which is what the final message
			' reports.
			dem = dem + 1
		Loop
		Cursor.Current = Cursors.Default
		MsgBox("Đã quét " & dem & " trang vào thư mục " & thumuc & ". Dùng QUÉT BÀI THI hoặc QUÉT ĐÁP ÁN để nạp các ảnh này.", MsgBoxStyle.Information, "Info")
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class

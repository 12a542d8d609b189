' Lets the user pick a form code from formAutomark, review its threshold_RGB_white and blackRatio
' values, choose an output folder, and then run the Java class automark.AutoMark with those
' settings. Choosing a code in ComboBox1 loads its values into Text5, Slider1, Slider2 and Text6,
' and the two slider handlers keep the text boxes in step with the sliders. Command4_Click reads
' the controls back, can clear rows in chitietdapan and chitietbailam through cn, checks the trial
' count, and blocks until the Java process ends. Load fills the combo box and disables Command4,
' and Activated enables it again.
Option Strict Off
Option Explicit On
Imports System

Partial Public Class AutomarkAnalyzer

	Private Sub ComboBox1_Leave(ByVal eventSender As System.Object, _
				ByVal eventArgs As System.EventArgs)

		' Repeats the lookup when focus leaves, so a code typed rather than picked from the list
		' is loaded or reported as missing.
		ComboBox1_SelectedIndexChanged(ComboBox1, New System.EventArgs())

	End Sub
	
	Private Sub AutoMarkAnalyzer_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Runs each time the form becomes active, so Command4 is enabled again after Load disables
		' it and after a run stopped at notAllowed.
		Command4.Enabled = True
	End Sub
	
	Private Sub AutoMarkAnalyzer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim dcm As New ADODB.Recordset
		Dim FSO As Scripting.FileSystemObject
		Dim strFolder, StrSQL As String
		
		FSO = CreateObject("Scripting.FileSystemObject")
		
		Cursor.Current = Cursors.WaitCursor
		
		'*****************
		' Form Info
		'*****************
		
		' Load Form Code List
		StrSQL = "select formcode from formAutomark"
		dcm.Open(StrSQL, cn)
		' Every non-null formcode is added in recordset order, and a code stored twice appears
		' twice.
		Do While Not dcm.EOF
			
			If Not IsDBNull(dcm("formcode").Value) Then
				ComboBox1.Items.Add(dcm("formcode").Value)
			End If
			
			dcm.MoveNext()
		Loop 
		
		dcm.Close()
		
		If ComboBox1.Items.Count > 0 Then
			' Setting the index raises SelectedIndexChanged, so the first form's values load
			' before the form is shown. With an empty table nothing is selected and the controls
			' keep their designer values.
			ComboBox1.SelectedIndex = 0
		End If
		
		'*****************
		'Set Output Folder
		'*****************
		strFolder = My.Application.Info.DirectoryPath & "\" & "output"
		' The folder is always reset to "output" beside the executable, so a folder chosen in an
		' earlier session is not kept.
		If FSO.FolderExists(strFolder) Then
			Text3.Text = strFolder
		Else
			FSO.CreateFolder(strFolder)
			Text3.Text = strFolder
		End If
		
		'--------------
		CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckBox2.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckBox6.CheckState = System.Windows.Forms.CheckState.Unchecked
		Command4.Enabled = False
		
		Cursor.Current = Cursors.Default
	End Sub

	Private Sub RunCMD(ByVal command As String, Optional ByVal ShowWindow As Boolean = False, Optional ByVal WaitForProcessComplete As Boolean = False, Optional ByVal permanent As Boolean = False)
		'function for spawning CMD or directly invoking programs

		' define program to run
		Dim objProcess As New Process
		' define program start-static variables ProcessWindowStyle.hidden etc.
		Dim StartInfo As New ProcessStartInfo

		' /K keeps the window open only when ShowWindow and permanent are both True. For example,
		' RunCMD("dir", True, , True) gives " /K dir", and any other combination gives " /C dir".
		StartInfo.Arguments = " " & IIf(ShowWindow And permanent, "/K", "/C") & " " & command
		StartInfo.FileName = "cmd.exe"
		StartInfo.CreateNoWindow = Not ShowWindow

		If ShowWindow Then
			StartInfo.WindowStyle = ProcessWindowStyle.Normal
		Else
			StartInfo.WindowStyle = ProcessWindowStyle.Hidden
		End If

		objProcess.StartInfo = StartInfo
		objProcess.Start()

		' When waiting is requested, this polls HasExited until cmd ends. Otherwise the method
		' returns as soon as the process starts.
		If WaitForProcessComplete Then
			Do While Not objProcess.HasExited
			Loop
		End If
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click

		Dim appDirectory As String
		Dim strCmdProgram, strDirectorymainfun, strPathAutomark, _
				strTencode As String
		Dim bolOverwrite As Boolean
		Dim myProc As Process
		Dim thres, fillThres As Integer
		Dim KeyID, SQL As String
		Dim returnDays As Integer

		Dim fBlackLightThresh As Boolean 'black Area Removal
		Dim keepDirtySheet As Boolean


		Cursor.Current = Cursors.WaitCursor
		Command4.Enabled = False

		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
			Dim XoaDapAn As MsgBoxResult = MsgBox("Bạn muốn xóa các đáp án đang có?", MsgBoxStyle.YesNo, "Confirm")
			If XoaDapAn = MsgBoxResult.Yes Then
				' Only rows whose filename ends in .JPG are deleted and reset here. The
				' chitietbailam delete below has no filter.
				cn.Execute("delete from chitietdapan where Right(filename,4)="".JPG""")
				SQL = "Update thongtindapan set made=null, socaucuaphieu=0,trangthai=0,fileoutput='',nhatky=''  where Right(filename,4)="".JPG"" "
				cn.Execute(SQL)
			End If
			' Unchecked whatever the answer, so the prompt appears once for each tick.
			CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked Then
			Dim XoaBaiLam As MsgBoxResult = MsgBox("Bạn muốn xóa tất cả các bài làm đang có?", MsgBoxStyle.YesNo, "Confirm")
			If XoaBaiLam = MsgBoxResult.Yes Then
				cn.Execute("delete from chitietbailam")
				SQL = "Update bailam set sbd=null, made=null, socaucuaphieu=0,trangthai=0,fileoutput='',nhatky=''"
				cn.Execute(SQL)
			End If
			CheckBox2.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If


		KeyID = getProductKey(tenfileSys)
		' Only the exact key "TEST VERSION" is counted. A remaining count of zero or less jumps
		' past the launch to notAllowed.
		If KeyID = "TEST VERSION" Then
			returnDays = checkSoLanDung(tenfileSys)
			MsgBox("Bản dùng thử, số lần còn lại: " & CStr(returnDays))
			If returnDays <= 0 Then
				GoTo notAllowed
			End If
		End If
		appDirectory = My.Application.Info.DirectoryPath
		strDirectorymainfun = appDirectory & "\" & "lib"
		strPathAutomark = Text3.Text
		' A drive root such as C:\ ends in a backslash, which would escape the closing quote below.
		If strPathAutomark.EndsWith("\") Then strPathAutomark &= "\"
		If CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolOverwrite = True
		Else
			bolOverwrite = False
		End If
		strTencode = ComboBox1.Text
		' Val reads the leading number of Text5, so "170" gives 170 and non-numeric text gives 0.
		thres = CInt(Val(Text5.Text))
		' Taken from the slider rather than Text6, so it always lies within the slider's range.
		fillThres = Slider2.Value

		If CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked Then
			fBlackLightThresh = True
		Else
			fBlackLightThresh = False
		End If

		If CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked Then
			keepDirtySheet = True
		Else
			keepDirtySheet = False
		End If

		' The form is hidden and Main disabled before Java starts, so no second run can be started
		' while the first is blocking.
		Me.Hide()
		Main.formDisable()
		' Arguments are positional, and Booleans print as True or False. Example: lib at
		' D:\app\lib, folder D:\out, overwrite on, code F1, thres 170, fillThres 75,
		' keepDirtySheet off and fBlackLightThresh on give -cp "D:\app\lib\*" automark.AutoMark
		' "D:\out" True "F1" 170 75 "<tenfileSys>" False True.
		strCmdProgram = " -cp """ & strDirectorymainfun & "\*"" automark.AutoMark """ & strPathAutomark & """ " _
																  & bolOverwrite & " """ & strTencode & """ " _
																  & thres & " " & fillThres & " """ & tenfileSys & """ " & keepDirtySheet & " " & fBlackLightThresh

		myProc = New Process

		Try
			myProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
			myProc.StartInfo.FileName = "java"
			myProc.StartInfo.Arguments = strCmdProgram
			myProc.Start()
			' Blocks the UI thread until Java exits. The exit code is not read.
			myProc.WaitForExit()
			Cursor.Current = Cursors.Default


		Catch exc As Exception
			MessageBox.Show(exc.Message, "Warning", MessageBoxButtons.OK)
		Finally
			Cursor.Current = Cursors.Default
			waitting.Close()
			myProc.Dispose()
		End Try

		' Also reached after the Catch, so Main's menu returns even when java failed to start.
		' This form stays hidden.
		Main.menuActive()
		Exit Sub

notAllowed:
		' Reached before Hide and formDisable, so this form stays visible and Main stays enabled.
		MsgBox("Đã hết số lần dùng thử, xin vui lòng liên hệ lienhe@vendor.example để sở hữu bản quyền!", MsgBoxStyle.Exclamation, "Info")
		Cursor.Current = Cursors.Default
		Exit Sub

	End Sub
	
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		Me.Close()
	End Sub
	
	Private Sub Slider2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slider2.ValueChanged
		' Display only. Command4 reads Slider2.Value directly.
		Text6.Text = CStr(Slider2.Value)
	End Sub
	
	Private Sub Command3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command3.Click
		' The dialog opens at the current folder, and Cancel leaves Text3 unchanged.
		FolderBrowserDialog1.SelectedPath = Text3.Text
		If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Text3.Text = FolderBrowserDialog1.SelectedPath
		End If
	End Sub
	
	Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
	End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Dim rsForm As New ADODB.Recordset
        Dim strQuery As String
        Dim BadConfig As Boolean

        ' Apostrophes are doubled, so a code A'B becomes 'A''B' in the query.
        strQuery = "Select diengiai, threshold_RGB_white, blackRatio from formAutomark where formcode='" & Replace(ComboBox1.Text, "'", "''") & "'"

        rsForm.Open(strQuery, cn)
        BadConfig = False

        ' Check for config error:
        If Not rsForm.EOF Then

            If Not IsDBNull(rsForm("diengiai").Value) Then
                Label6.Text = CStr(rsForm("diengiai").Value)
            Else
                Label6.Text = ""
            End If

            'Threshold used to apply to photo or image and then base on these values to select
            'Default is 170 corresponsing to the value in Slider1

            If Not IsDBNull(rsForm("threshold_RGB_white").Value) Then
                Text5.Text = CStr(rsForm("threshold_RGB_white").Value)
                ' Setting the slider fires Slider1_ValueChanged, which rewrites Text5. A stored
                ' 250 therefore ends as 220 and a stored 100 as 140, unless the slider already sat
                ' there and no event fires.
                Slider1.Value = Math.Max(Math.Min(rsForm("threshold_RGB_white").Value, Slider1.Maximum), Slider1.Minimum)
            Else
                BadConfig = True
            End If

            If Not IsDBNull(rsForm("blackRatio").Value) Then
                ' blackRatio is stored as a fraction. Example: 0.75 becomes 75; a value outside
                ' Slider2's 60..100 range is brought to its nearer end, so 0.5 ends as 60.
                Dim thresValue As Integer = Val(rsForm("blackRatio").Value) * 100
                ' This writes the unclamped value. For 0.5, Text6 keeps "50" if Slider2 already
                ' sits at 60, because no ValueChanged fires; otherwise the slider handler rewrites
                ' it to "60".
                Text6.Text = CStr(thresValue)
                Slider2.Value = Math.Max(Math.Min(thresValue, Slider2.Maximum), Slider2.Minimum)
            Else
                BadConfig = True
            End If

        Else
            MsgBox("Không có form với tên: " & ComboBox1.Text, MsgBoxStyle.Critical, "Input Error")
            ComboBox1.Focus()
        End If

        ' Raised once even if both fields are null, after any non-null field has still been
        ' loaded.
        If BadConfig Then
            MsgBox("Các thông số của form sai", MsgBoxStyle.Exclamation, "Warning")
        End If

        rsForm.Close()

    End Sub

    Private Sub Slider1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slider1.ValueChanged
        ' Command4 sends Text5, so whichever happened last, moving the slider or typing, decides
        ' the threshold.
        Text5.Text = CStr(Slider1.Value)
    End Sub


    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged

    End Sub

    Private Sub Slider1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slider1.Scroll

    End Sub
End Class

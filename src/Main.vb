' Main menu form of the program: most handlers only show another form, while a few read or change
' the database through ADODB recordsets and commands on cn, and one exports to Excel. On load it
' sets tenfileSys to a file under lib, calls noiket, disables the menus and checks that file; the
' menus turn on only after Text2 accepts a password. Four result and report handlers run the same
' three answer-key checks and open their form only when the last check finds nothing. THOAT writes
' back to the same file before ending the process.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.Office.Interop
Partial Friend Class Main
	Inherits System.Windows.Forms.Form
	
	Public Sub CHUACHAM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHUACHAM.Click
		xemLogfile.Show
		
	End Sub
	''' <summary>
	''' Same LoadAnhBaithi form as LOADBT; baithi and the label are set before Show so the form
	''' opens in answer-key mode (False) rather than exam-paper mode (True).
	''' </summary>
	Public Sub DOCDA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DOCDA.Click
		LoadAnhBaithi.baithi = False
		LoadAnhBaithi.Label2.text = "Thư mục chứa đáp án"
		LoadAnhBaithi.Show
	End Sub
	Public Sub DV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DV.Click
		capnhatdv.Show
	End Sub
	Public Sub IMPEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMPEXCEL.Click
		nhapdstuExcel.Show
	End Sub
	Public Sub KHOANHAP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KHOANHAP.Click
		' Shows whatever getProductKey returns for tenfileSys, the path fixed in Main_Load.
		MsgBox ("Licence của bạn: " & getProductKey(tenfileSys))
	End Sub

	Public Sub LICENSEKEY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LICENSEKEY.Click
		DatPwd.Show
	End Sub
	Public Sub LOADBT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LOADBT.Click
		LoadAnhBaithi.baithi = True
		LoadAnhBaithi.Label2.text = "Thư mục chứa bài thi"
		LoadAnhBaithi.Show
	End Sub
	Public Sub NHAPDAPAN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NHAPDAPAN.Click
		nhapdapanExcel.Show
	End Sub
	Public Sub QUET_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles QUET.Click
		SCANNER.Show
	End Sub
	''' <summary>
	''' Opens the unit editor instead of the candidate editor while the donvi table is empty, so
	''' candidates are only edited once at least one unit exists; the ORDER BY has no effect on this
	''' EOF test.
	''' </summary>
	Public Sub THISINH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles THISINH.Click
		Dim rsTam As ADODB.Recordset
		rsTam = New ADODB.Recordset
		rsTam.Open("SELECT * FROM donvi order by madv", cn)
		If rsTam.EOF Then
			rsTam.Close()
			capnhatdv.Show()
		Else
			rsTam.Close()
			CapnhatTs.Show()
		End If
	End Sub
	Public Sub MONTHI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MONTHI.Click
		Capnhatmon.Show
	End Sub
	Public Sub TOEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TOEXCEL.Click
		prnExcel.Show
		
	End Sub
	Public Sub TTDT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TTDT.Click
		Capnhatdethi.Show
		
	End Sub
	Public Sub SBD_PT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SBD_PT.Click
		DanhSbd.Show
	End Sub
	''' <summary>
	''' The first two checks only warn; the third alone decides whether the result form opens, so
	''' missing exam info or keys still lead to the form when the key contents pass. INSBD, KQPM and
	''' TKDIEM repeat this exact sequence with a different target form.
	''' </summary>
	Public Sub XEMDIEM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XEMDIEM.Click
		Dim lst_dethi As String = Trim(checkdethi())
		Dim lst_dapan As String
		Dim lst_cautlDA As String
		If lst_dethi <> "" Then
			MsgBox("Không có thông tin của các đề thi: " & lst_dethi, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_dapan = Trim(checkdapan())
		If lst_dapan <> "" Then
			MsgBox("Không có đáp án cho các mã đề: " & lst_dapan, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_cautlDA = Trim(checkCauTraLoiDapAn())
		If lst_cautlDA <> "" Then
			MsgBox("Lỗi trong các đáp án: " & lst_cautlDA & ". Xin kiểm tra cẩn thận các đáp án.", MsgBoxStyle.Exclamation, "Error")
		Else
			xemkqtracnghiem.Show()
		End If
		
	End Sub
	Public Sub VANG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VANG.Click
		xemdanhsachvang.Show
		
	End Sub
	Public Sub XEMBAILAM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XEMBAILAM.Click
		xemBlam.Show
		
	End Sub
	Public Sub XEMDPAN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XEMDPAN.Click
		xemdapan.Show
		
	End Sub
	Public Sub DSPHONG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DSPHONG.Click
	    indstheophong.Show
		
	End Sub
	Public Sub DSNOP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DSNOP.Click
		para_inDsKinop.Show
		
	End Sub
	Public Sub INSBD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INSBD.Click
		Dim lst_dethi As String = Trim(checkdethi())
		Dim lst_dapan As String
		Dim lst_cautlDA As String
		If lst_dethi <> "" Then
			MsgBox("Không có thông tin của các đề thi: " & lst_dethi, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_dapan = Trim(checkdapan())
		If lst_dapan <> "" Then
			MsgBox("Không có đáp án cho các mã đề: " & lst_dapan, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_cautlDA = Trim(checkCauTraLoiDapAn())
		If lst_cautlDA <> "" Then
			MsgBox("Lỗi trong các đáp án: " & lst_cautlDA & ". Xin kiểm tra cẩn thận các đáp án.", MsgBoxStyle.Exclamation, "Error")
		Else
			inkqtheoSbd.Show()
		End If
	End Sub
	Public Sub KQPM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KQPM.Click
		Dim lst_dethi As String = Trim(checkdethi())
		Dim lst_dapan As String
		Dim lst_cautlDA As String
		If lst_dethi <> "" Then
			MsgBox("Không có thông tin của các đề thi: " & lst_dethi, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_dapan = Trim(checkdapan())
		If lst_dapan <> "" Then
			MsgBox("Không có đáp án cho các mã đề: " & lst_dapan, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_cautlDA = Trim(checkCauTraLoiDapAn())
		If lst_cautlDA <> "" Then
			MsgBox("Lỗi trong các đáp án: " & lst_cautlDA & ". Xin kiểm tra cẩn thận các đáp án.", MsgBoxStyle.Exclamation, "Error")
		Else
			inkqtheophongmon.Show()
		End If
	End Sub
	Public Sub TKDIEM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TKDIEM.Click
		Dim lst_dethi As String = Trim(checkdethi())
		Dim lst_dapan As String
		Dim lst_cautlDA As String
		If lst_dethi <> "" Then
			MsgBox("Không có thông tin của các đề thi: " & lst_dethi, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_dapan = Trim(checkdapan())
		If lst_dapan <> "" Then
			MsgBox("Không có đáp án cho các mã đề: " & lst_dapan, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_cautlDA = Trim(checkCauTraLoiDapAn())
		If lst_cautlDA <> "" Then
			MsgBox("Lỗi trong các đáp án: " & lst_cautlDA & ". Xin kiểm tra cẩn thận các đáp án.", MsgBoxStyle.Exclamation, "Error")
		Else
			tkPhodiem.Show()
		End If
		
	End Sub
	''' <summary>
	''' TKMON and TKDETHI open the same Para_ChonDvThongke form and differ only in the string
	''' assigned to it first, so the assignment must come before Show.
	''' </summary>
	Public Sub TKMON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TKMON.Click
		Para_ChonDvThongke.TK = "MON"
		Para_ChonDvThongke.Show()
	End Sub
    Public Sub TKDETHI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TKDETHI.Click
        Para_ChonDvThongke.TK = "DE"
        Para_ChonDvThongke.Show()
    End Sub
	Public Sub CHAM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHAM.Click
		AutomarkAnalyzer.Show
	End Sub
	Public Sub XEMLOG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XEMLOG.Click
		xemLogfile.Show
	End Sub
	Public Sub DUYET_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DUYET.Click
		HT_CacBaiduyetlai.Show
		
	End Sub

    ''' <summary>
    ''' Runs all three checks, showing a message for each non-empty result, and returns True only
    ''' when the concatenation of all three is empty. Unlike the click handlers it does not Trim, so
    ''' a result of " " counts as a problem here: " " &amp; "" &amp; "" &lt;&gt; "" gives False.
    ''' </summary>
    Function check_thongtindapan() As Boolean
		
		Dim lst_dethi As String = checkdethi()
		Dim lst_dapan As String
		Dim lst_cautlDA As String
		If lst_dethi <> "" Then
			MsgBox("Không có thông tin của các đề thi: " & lst_dethi, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_dapan = checkdapan()
		If lst_dapan <> "" Then
			MsgBox("Không có đáp án cho các mã đề: " & lst_dapan, MsgBoxStyle.Exclamation, "Error")
		End If
		lst_cautlDA = checkCauTraLoiDapAn()
		If lst_cautlDA <> "" Then
			MsgBox("Lỗi trong các đáp án: " & lst_cautlDA & ". Xin kiểm tra cẩn thận các đáp án.", MsgBoxStyle.Exclamation, "Error")
		End If
		If lst_dethi & lst_dapan & lst_cautlDA <> "" Then
			Return False
		Else
			Return True
		End If
		
	End Function
	
	''' <summary>
	''' Returns the check result and adds a confirmation message only when every check passed.
	''' </summary>
	Function AUTOCHECK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) As Boolean Handles AUTOCHECK.Click
		If Not check_thongtindapan() Then
			Return False
		Else
			MsgBox("Các đáp án đã có đầy đủ", MsgBoxStyle.Information, "Info")
			Return True
		End If
	End Function
	''' <summary>
	''' For each mafile in bailamkhongdapan, first deletes its chitietbailam rows, then resets that
	''' bailam row's trangthai to '0' and writes a note to nhatky. Answering No skips everything.
	''' </summary>
	Public Sub XOABLKHGDA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XOABLKHGDA.Click
		Dim mafile As String
		Dim strsql As String
		Dim rs As New ADODB.Recordset
		Dim cmd As ADODB.Command
		Dim Ch As String
		Ch = MsgBox("Bạn muốn xóa các bài làm không đáp án?", MsgBoxStyle.YesNo, "Confirm")
		If Ch = vbYes Then
			strsql = "select mafile from bailamkhongdapan"
			rs.Open(strsql, cn)
			Do Until rs.EOF
				mafile = rs.Fields("mafile").Value
				' A fresh Command per row keeps exactly one parameter; reusing one across rows
				' would keep appending parameters for the single placeholder.
				cmd = New ADODB.Command
				cmd.ActiveConnection = cn
				cmd.CommandText = "delete from chitietbailam where mafile = ?"
				' The parameter takes its type and defined size from the source field, so it
				' matches the mafile column without a hard-coded type.
				cmd.Parameters.Append(cmd.CreateParameter("mafile", rs.Fields("mafile").Type, ParameterDirectionEnum.adParamInput, rs.Fields("mafile").DefinedSize, mafile))
				cmd.Execute()
				strsql = "Update bailam set trangthai = '0', nhatky='Yêu cầu chấm lại, đã xóa kết quả phân tích cũ' where mafile = ?"
				' The same command and its already-bound parameter are reused, so the update's one
				' placeholder gets the same mafile as the delete.
				cmd.CommandText = strsql
				cmd.Execute()
				rs.MoveNext()
			Loop
			rs.Close()
		End If
	End Sub

	Public Sub COUNTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COUNTER.Click
		' Any count above zero is reported as remaining tries; zero or a negative value gives the
		' used-up message.
		Dim checkCount As Integer = getSoLanDung(tenfileSys)
		If checkCount > 0 Then
			MsgBox("Bạn còn " & checkCount & " lần chấm thử", MsgBoxStyle.Information, "Info")
		Else
			MsgBox("Phần mềm đã hết số lần dùng thử", MsgBoxStyle.Information, "Info")
		End If
	End Sub
	Public Sub NKTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NKTS.Click
		Nhapkhau.Show
	End Sub
	''' <summary>
	''' Rewrites every candidate's SBD as the last six characters of the trimmed masv padded on the
	''' left with zeros: masv "123" becomes "000123", and "12345678" becomes "345678", so longer
	''' codes lose their leading characters.
	''' </summary>
	Public Sub GAN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GAN.Click
		Dim rs As Recordset
		Dim strsql As String
		rs = New ADODB.Recordset
		Cursor.Current = Cursors.WaitCursor
		strsql = "select SBD,masv from thisinh"
		' Keyset cursor with batch optimistic locking lets the loop change rows in place;
		' UpdateBatch after each row sends that change at once.
		rs.Open(strsql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockBatchOptimistic)
		Do Until rs.EOF
			rs.Fields("sbd").Value = Strings.Right("0000000000" & Trim(rs.Fields("masv").Value), 6)
			rs.UpdateBatch()
			rs.MoveNext()
		Loop
		rs.Close()
		Cursor.Current = Cursors.Default
		MsgBox("Đã cập nhật SBD của các thí sinh dựa theo mã SV/HS", MsgBoxStyle.Information, "")
	End Sub
	''' <summary>
	''' Replaces database\tracnghiem.mdb under the application folder with a file picked by the
	''' user; CopyFile's third argument True allows overwriting.
	''' </summary>
	Public Sub RESTORE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RESTORE.Click
		Dim objFile As Scripting.FileSystemObject
		Dim tenfile1 As String
		Dim realfile As String
		Dim Ch As String
        CommonDialog1Open.Filter = "Access (*.mdb)|*.mdb|All files (*.*)|*.*"
        CommonDialog1Open.DefaultExt = "mdb"
		CommonDialog1Open.Title = "DB to Restore"
        CommonDialog1Open.InitialDirectory = My.Application.Info.DirectoryPath
        CommonDialog1Open.ShowDialog()
        tenfile1 = Trim(CommonDialog1Open.FileName)
        objFile = New Scripting.FileSystemObject
        realfile = My.Application.Info.DirectoryPath & "\database\tracnghiem.mdb"
		On Error GoTo myError
		' Every error after this point, including a failed copy or an empty file name from a
		' cancelled dialog, ends at myError, which reopens the database it had if it was closed
		' and puts the cursor back.
		Ch = MsgBox("file " & realfile & " đang tồn tại. Bạn muốn ghi đè?", MsgBoxStyle.OkCancel, "Confirm")
		' cn is closed before the copy and noiket is called only after a successful copy; the
		' error path handles the case where the copy fails after the close.
		If Ch = vbOK Then
			cn.Close
			Cursor.Current = Cursors.WaitCursor
			objFile.CopyFile(tenfile1, realfile, True)
            noiket()
            Cursor.Current = Cursors.Default
		End If
		Exit Sub
myError: 
		MsgBox("Lỗi sao chép file", MsgBoxStyle.Critical, "Action fail")
		If cn.State = ADODB.ObjectStateEnum.adStateClosed Then noiket()
		Cursor.Current = Cursors.Default
	End Sub
	Public Sub SAOLUU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SAOLUU.Click
        Saoluukq.Show()
	End Sub
	Public Sub XOAKQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XOAKQ.Click
		Xoaketquacu.Show
	End Sub
	Public Sub DOIMK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DOIMK.Click
        DoiMkhau.Show()
	End Sub
	Public Sub ABOUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ABOUT.Click
		AboutAutoMark.Show
	End Sub
	Public Sub FREE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FREE.Click
		dangkithu.Show
	End Sub
	Public Sub GUIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GUIDE.Click
		ThongtinCanbiet.Show
	End Sub
	''' <summary>
	''' Enables the same six top menus that formDisable turns off and hides the password label and
	''' box; it also hides COUNTER, which formDisable leaves as it is.
	''' </summary>
	Public Sub menuActive()
		CAPNHAT.Enabled = True
		KETQUATHI.Enabled = True
		INAN.Enabled = True
		CHAMTHI.Enabled = True
		TIENICH.Enabled = True
		TK.Enabled = True
		Label2.Visible = False
		Text2.Visible = False
		COUNTER.Visible = False
	End Sub
	Public Sub formDisable()
		CAPNHAT.Enabled = False
		KETQUATHI.Enabled = False
		INAN.Enabled = False
		CHAMTHI.Enabled = False
		TIENICH.Enabled = False
		TK.Enabled = False
		Label2.Visible = False
		Text2.Visible = False
	End Sub
''' <summary>
''' formDisable runs before the file check so the menus stay off on every path until Text2 accepts a
''' password. A missing file opens DatPwd, a result of 1 or -1 from checkLicenseKey shows the
''' password box, and any other result only shows a message.
''' </summary>
Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim checkky As Integer
		tenfileSys = My.Application.Info.DirectoryPath & "\lib\system.dll"
        noiket()
        formDisable()
		If checkFile(tenfileSys) Then
			checkky = checkLicenseKey(tenfileSys)
			If checkky = 1 Or checkky = -1 Then
				Label2.Visible = True
				Text2.Visible = True
				Text2.Enabled = True
			Else
				MsgBox("Khóa bản quyền không đúng, xin liên hệ support@vendor.example về bản quyền")
			End If
		Else
			DatPwd.Show()
		End If
	End Sub
    ''' <summary>
    ''' Only Return is acted on: the trimmed text is checked against tenfileSys, and a match enables
    ''' the menus. Other keys are passed back unchanged, and a key is suppressed only when its code
    ''' is 0.
    ''' </summary>
    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Password As String
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                Password = Trim(Text2.Text)
                If checkPassword(Password, tenfileSys) Then
					menuActive()
				End If
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
		
	End Sub
	''' <summary>
	''' updateNewAccess runs only when the file exists; End then stops the process right away
	''' without closing forms in order.
	''' </summary>
	Private Sub THOAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THOAT.Click
		If Not (checkFile(tenfileSys)) Then
		Else
			updateNewAccess(tenfileSys)
		End If
		End
		
	End Sub
	
	Private Sub INCHITIẾTBÀILÀMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INCHITIẾTBÀILÀMToolStripMenuItem.Click
		PrnDetailExcel.Show()
	End Sub
	
	Private Sub TRẢLỞIĐƯỢCCHỌNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRẢLỞIĐƯỢCCHỌNToolStripMenuItem.Click
		prnTKTLExcel.Show()
	End Sub
	
	Private Sub MainMenu1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainMenu1.ItemClicked
		
	End Sub
	
	Private Sub NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NHẬPBÀILÀMCHITIẾTTỪEXCELToolStripMenuItem1.Click
		NhapBLchitietExcel.Show()
	End Sub
	
	''' <summary>
	''' Writes every bailam row to a new Excel workbook: title in row 2, headers in row 4, data from
	''' row 5, so STT = i - 4 numbers the first data row 1. The workbook is left open and visible
	''' for the user to save.
	''' </summary>
	Private Sub INNHẬTKÝCẬPNHẬTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INNHẬTKÝCẬPNHẬTToolStripMenuItem.Click
		Dim strsql1 As String = ""
		Dim rs1 As New ADODB.Recordset
		Dim i As Integer
		
		Cursor.Current = Cursors.WaitCursor
		waitting.Show()
		Dim xlApp As Excel.Application
		Dim xlSheet As Excel.Worksheet
		Dim xlWBook As Excel.Workbook
		xlApp = CreateObject("Excel.Application")
		xlWBook = xlApp.Workbooks.Add
		xlSheet = xlWBook.Worksheets(1)
		
		xlSheet.Cells(2, 2).Value = "NHẬT KÝ CẬP NHẬT KHI CHẤM THI"
		strsql1 = "SELECT * FROM BAILAM"
		rs1.Open(strsql1, cn)
		
		i = 4
		xlSheet.Cells(i, 1).Value = "STT"
		xlSheet.Cells(i, 2).Value = "Tên file ảnh"
		xlSheet.Cells(i, 3).Value = "SBD"
		xlSheet.Cells(i, 4).Value = "MADE"
		xlSheet.Cells(i, 5).Value = "nhật ký"
		i = i + 1
		Do While Not rs1.EOF
			' The leading apostrophe makes Excel keep these values as text, so an SBD such as
			' "000123" keeps its zeros instead of becoming the number 123.
			xlSheet.Cells(i, 1).Value = "'" & CStr(i - 4)
			xlSheet.Cells(i, 2).Value = rs1.Fields("filename").Value
			xlSheet.Cells(i, 3).Value = "'" & rs1.Fields("sbd").Value
			xlSheet.Cells(i, 4).Value = "'" & rs1.Fields("made").Value
			xlSheet.Cells(i, 5).Value = rs1.Fields("nhatky").Value
			i = i + 1
			rs1.MoveNext()
		Loop
		waitting.Hide()
		Cursor.Current = Cursors.Default
		' Making Excel visible before dropping the reference leaves the instance running for the
		' user instead of hidden in the background.
		xlApp.Visible = True
		xlApp = Nothing
		
		rs1.Close()
	End Sub
End Class

' Collects a key, a release date and a password typed twice, moving focus from field to field on
' Enter. On confirm it saves these through luuMatKhau, and if that succeeds and checkLicenseKey
' accepts the stored data, it opens the main form with its menu enabled. The key text "TEST
' VERSION" gets a small use count and, when it is already the stored key, skips saving.
Option Strict Off
Option Explicit On

Friend Class DatPwd
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Both password boxes are emptied and the cursor starts in the key box on every load.
	''' </summary>
	Public Sub DatPwd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Mkhau1.Text = ""
		Mkhau2.Text = ""
		Key.Focus()
	End Sub
	
	Private Sub Key_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Key.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 13 Then dateKey.Focus()
	End Sub
	
	''' <summary>
	''' Clearing the date box each time it gains focus discards any earlier text when the user
	''' returns to it.
	''' </summary>
	Private Sub dateKey_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateKey.GotFocus
		dateKey.Text = ""
		dateKey.ForeColor = System.Drawing.Color.Black
	End Sub
	
	Private Sub dateKey_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dateKey.KeyPress
		Dim KeyAscii As Short = AscW(e.KeyChar)
		If KeyAscii = 13 Then Mkhau1.Focus()
	End Sub
	
	''' <summary>
	''' Enter moves on to the second password box, and the key is still delivered to the text box
	''' unless it is a null character.
	''' </summary>
	Private Sub Mkhau1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Mkhau1.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 13 Then Mkhau2.Focus()
		e.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	Private Sub Mkhau2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Mkhau2.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 13 Then Command1.Focus()
		e.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The checks run in this order: key and date non-empty, passwords equal, stored key, then save
	''' and license check.
	''' </summary>
	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim Key1, Date1, DateKey1, Pass1 As String
        Dim Ketqua As Boolean
        Dim ketqua_keyValidate As Integer
        Key1 = Trim(Key.Text)
        Date1 = Trim(dateKey.Text)
        ' Today's date as day/month/year with two-digit day and month is passed to luuMatKhau
        ' beside the typed date.
        DateKey1 = DateTime.Now.ToString("dd/MM/yyyy")
        Pass1 = Mkhau1.Text
        Dim Pass2 As String = Mkhau2.Text
        Dim Slan_use As Integer
        Dim key_used As String
        If (Key1 = "" Or Date1 = "") Then
            MsgBox("Khóa và ngày phát hành phải khác rỗng")
            Key.Focus()
        Else
            If Trim(Key.Text) = "TEST VERSION" Then
                Slan_use = 10
            Else
                Slan_use = 65000
            End If
            If (Pass1 = Pass2) Then
                ' Check key used 
                If checkFile(tenfileSys) Then
                    'Lay key dang duoc dung. neu la "test version" thi kiem tra xem het luot hay chua
                    key_used = getProductKey(tenfileSys)
                    ' When both the stored key and the typed key are "TEST VERSION", only the
                    ' remaining "solan" count is shown and saving is skipped.
                    If (Trim(Key.Text) = "TEST VERSION") Then
                        If key_used = "TEST VERSION" Then
                            MsgBox("Bạn đang dùng thử, số lần còn lại " & getSystemParam(tenfileSys, "solan"), MsgBoxStyle.Exclamation, "Info")
                            GoTo XuLyTiep
                        End If
                    End If

                End If

                Ketqua = luuMatKhau(Trim(Key.Text), Date1, DateKey1, Pass1, Slan_use, tenfileSys)
' When reached by the jump, Ketqua is still its default False, so that path ends at Key.Focus()
' below.
XuLyTiep:
                If Ketqua Then
                    Me.Hide()
                    ketqua_keyValidate = checkLicenseKey(tenfileSys)
                    ' Only 1 or -1 opens the main form, and any other value shows the error
                    ' message.
                    If (ketqua_keyValidate = 1 Or ketqua_keyValidate = -1) Then
                        Main.menuActive()
                        Main.Show()
                    Else
                        MsgBox("Khóa bản quyền chưa đúng!")
                    End If
                Else
                    Key.Focus()
                End If
            Else
                MsgBox("Hãy nhập vào cùng một password", MsgBoxStyle.Exclamation, "Input Error")
                Mkhau1.Text = ""
                Mkhau2.Text = ""
                Mkhau1.Focus()
            End If
        End If
    End Sub
	
	''' <summary>
	''' Cancel closes this form and shows the main form without saving anything.
	''' </summary>
	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
        Main.Show()
    End Sub
End Class

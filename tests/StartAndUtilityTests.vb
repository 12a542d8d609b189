' The start (licence, password box) and the TIỆN ÍCH / HƯỚNG DẪN jobs, driven as a user does.
Imports System.Reflection
Imports AutoMark.My.MyProject

Public Class StartAndUtilityTests

    ' Closes Main and starts the program again; the licence file is there now, so Main asks for
    ' the password. Each password is typed into Text2 and Enter pressed: the key's WM_CHAR goes
    ' through the box's own message handling (Xvfb has no window manager to give SendKeys a
    ' focused window).
    Private Function Restart(ByVal ParamArray passwords() As String) As AutoMark.Main
        ' Disposing the default instance makes the next Forms.Main read build a new Main, so its
        ' start-up checks run again.
        Forms.Main.Dispose()
        Dim main As AutoMark.Main = Forms.Main
        main.Show()
        Application.DoEvents()
        ' The password box shows only on a start that asks for the password.
        Assert.True(main.Text2.Visible)
        For Each p As String In passwords
            main.Text2.Text = p
            Dim enter As Message = Message.Create(main.Text2.Handle, &H102, New IntPtr(13), IntPtr.Zero)
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.Text2, {enter})
            ' Lets the program act on each password before the next one is typed.
            Application.DoEvents()
        Next
        Return main
    End Function

    Private Function Unlocked(ByVal main As AutoMark.Main) As Boolean
        ' And, not AndAlso, evaluates all six; the result is true only when every one of these
        ' menus is enabled.
        Return main.CAPNHAT.Enabled And main.KETQUATHI.Enabled And main.INAN.Enabled And _
            main.CHAMTHI.Enabled And main.TIENICH.Enabled And main.TK.Enabled
    End Function

    <Fact>
    Public Sub FirstStartRegistersTrialAndNextStartAsksThePassword()
        Dim main As AutoMark.Main = StartProgram()
        ' The first start writes the licence file under lib, and its presence is what makes the
        ' next start ask for the password.
        Assert.True(File.Exists(Path.Combine(Folder, "lib", "system.dll")))
        Assert.True(Unlocked(main))
        Using boxes As New MessageBoxes()
            main.KHOANHAP.PerformClick()
            ' COUNTER cannot be clicked (disabled, hidden once unlocked); DatPwd, given the trial
            ' key again, is where the runs left show.
            main.LICENSEKEY.PerformClick()
            Forms.DatPwd.Key.Text = "TEST VERSION"
            Forms.DatPwd.dateKey.Text = Now.ToString("dd/MM/yyyy")
            Forms.DatPwd.Command1.PerformClick()
            ' The designer leaves COUNTER disabled; its handler says the same.
            main.COUNTER_Click(main.COUNTER, EventArgs.Empty)
            ' These clicks give three boxes in this order, each reporting 10 runs left.
            Assert.Equal({"Licence của bạn: TEST VERSION", "Bạn đang dùng thử, số lần còn lại 10", "Bạn còn 10 lần chấm thử"}, boxes.Texts)
        End Using
        ' A wrong password leaves all six menus disabled.
        main = Restart("sai")
        Assert.False(Unlocked(main))
        main = Restart("mk")
        Assert.True(Unlocked(main))
        Assert.False(main.Text2.Visible)
    End Sub

    <Fact>
    Public Sub DoiMkhauRefusesMismatchAndWrongOldThenChangesThePassword()
        Dim main As AutoMark.Main = StartProgram()
        main.DOIMK.PerformClick()
        Dim f As AutoMark.DoiMkhau = Forms.DoiMkhau
        Using boxes As New MessageBoxes()
            f.Text1.Text = "mk" : f.Text2.Text = "moi" : f.Text3.Text = "moj"
            ' First the new password and its confirmation differ, then the old one is wrong. Only
            ' the third try changes the password, and each try shows one box.
            f.Command1.PerformClick()
            f.Text1.Text = "sai" : f.Text2.Text = "moi" : f.Text3.Text = "moi"
            f.Command1.PerformClick()
            f.Text1.Text = "mk" : f.Text2.Text = "moi" : f.Text3.Text = "moi"
            f.Command1.PerformClick()
            Assert.Equal({"Hãy nhập vào cùng một password", "Mật khẩu cũ không đúng", "Đã đổi mật khẩu"}, boxes.Texts)
        End Using
        ' The change survives a restart: the old password no longer unlocks, and the new one does.
        Assert.False(Unlocked(Restart("mk")))
        Assert.True(Unlocked(Restart("moi")))
    End Sub

    ' Answers the program's open/save file dialog as a user does: types the name, clicks Open.
    Private Class FileDialogAnswer
        Implements IDisposable
        ''' <summary>
        ''' ShowDialog blocks the caller, so the answer comes from this timer. Its ticks run every
        ''' 30 ms inside the dialog's modal message loop.
        ''' </summary>
        Private WithEvents timer As New Timer With {.Interval = 30}
        Private ReadOnly dialog As FileDialog, name As String

        Public Sub New(ByVal dialog As FileDialog, ByVal name As String)
            Me.dialog = dialog : Me.name = name
            timer.Start()
        End Sub

        ''' <summary>
        ''' Reads a private field of the dialog's implementation by reflection; the field names used
        ''' below must exist there.
        ''' </summary>
        Private Function Part(ByVal t As Type, ByVal field As String) As Object
            Return t.GetField(field, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        End Function

        Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            Dim form As Form = Part(GetType(CommonDialog), "form")
            ' Until the dialog's form is shown, each tick just returns.
            If form Is Nothing OrElse Not form.Visible Then Exit Sub
            ' The timer is stopped first so the dialog is answered only once.
            timer.Stop()
            If name Is Nothing Then CType(Part(GetType(FileDialog), "cancelButton"), Button).PerformClick() : Exit Sub
            CType(Part(GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = name
            CType(Part(GetType(FileDialog), "openSaveButton"), Button).PerformClick()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping here covers a dialog that never opened within the Using block.
            timer.Stop()
        End Sub
    End Class

    Private Function Count(ByVal table As String) As Integer
        Dim rs As New ADODB.Recordset
        rs.Open("select count(*) as n from " & table, AutoMark.Module_Connect.cn)
        Count = rs.Fields("n").Value
        rs.Close()
    End Function

    <Fact>
    Public Sub SaoLuuClearsOldExamAndRestoreBringsItBackThenXoaKqDeletesWhatIsTicked()
        Dim main As AutoMark.Main = StartProgram()
        ' There is one row per table. The answer row uses mafile 1, the number the single bailam
        ' row is expected to get.
        Sql("insert into thongtindapan (filename, made, trangthai) values ('da.jpg', 101, 1)",
            "insert into chitietdapan (filename, sttcau, phuongan, sodiem) values ('da.jpg', 1, 'A', 1)",
            "insert into bailam (filename, sbd, made, trangthai) values ('bl.jpg', '000001', 101, '1')",
            "insert into chitietbailam (mafile, sttcau, phuongan) values (1, 1, 'A')")
        Dim backup As String = Path.Combine(Folder, "saoluu.mdb")
        ' The old backup is removed first so the File.Exists check below proves this run wrote the
        ' copy.
        File.Delete(backup)
        main.SAOLUU.PerformClick()
        ' Command3 opens the save dialog, which is answered with the backup path; Text1 then shows
        ' that path.
        Using dlg As New FileDialogAnswer(Forms.Saoluukq.CommonDialog1Save, backup)
            Forms.Saoluukq.Command3.PerformClick()
        End Using
        Assert.Equal(backup, Forms.Saoluukq.Text1.Text)
        Using boxes As New MessageBoxes(DialogResult.OK)
            ' Saving asks once whether to clear the old exam data. Answering OK both writes the
            ' copy and empties all four tables.
            Forms.Saoluukq.Command1.PerformClick()
            Assert.Equal({"Xóa dữ liệu thi cũ?"}, boxes.Texts)
        End Using
        Assert.True(File.Exists(backup))
        Assert.Equal(0, Count("bailam") + Count("chitietbailam") + Count("thongtindapan") + Count("chitietdapan"))

        Using boxes As New MessageBoxes(DialogResult.OK), dlg As New FileDialogAnswer(main.CommonDialog1Open, backup)
            ' The open dialog gets the backup, and after one box each table has its row again.
            main.RESTORE.PerformClick()
            Assert.Single(boxes.Texts)
        End Using
        Assert.Equal({1, 1, 1, 1}, {Count("bailam"), Count("chitietbailam"), Count("thongtindapan"), Count("chitietdapan")})

        main.XOAKQ.PerformClick()
        ' With only xoabl ticked, the sheets and their answers go and the keys stay, giving 0, 0,
        ' 1, 1.
        Forms.Xoaketquacu.xoabl.Checked = True
        Using boxes As New MessageBoxes(DialogResult.Yes)
            Forms.Xoaketquacu.Command1.PerformClick()
            Assert.Equal({"Xoá các bài làm đang có?"}, boxes.Texts)
        End Using
        Assert.Equal({0, 0, 1, 1}, {Count("bailam"), Count("chitietbailam"), Count("thongtindapan"), Count("chitietdapan")})
    End Sub

    <Fact>
    Public Sub SaoLuuToABadFileAndACancelledRestoreSaySoAndKeepTheData()
        Dim main As AutoMark.Main = StartProgram()
        Sql("insert into bailam (filename, sbd, made, trangthai) values ('bl.jpg', '000001', 101, '1')")
        main.SAOLUU.PerformClick()
        ' The folder khong-co is never created, so the copy fails.
        Forms.Saoluukq.Text1.Text = Path.Combine(Folder, "khong-co", "saoluu.mdb")
        Using boxes As New MessageBoxes()
            Forms.Saoluukq.Command1.PerformClick()
            Assert.Equal({"Lỗi sao chép file"}, boxes.Texts)
        End Using
        Assert.Equal(1, Count("bailam"))

        ' A cancelled restore answered OK: the program goes on with the database it had.
        Using boxes As New MessageBoxes(DialogResult.OK), dlg As New FileDialogAnswer(main.CommonDialog1Open, Nothing)
            main.RESTORE.PerformClick()
            Assert.Equal("Lỗi sao chép file", boxes.Texts.Last())
        End Using
        ' The delete still working afterwards shows that the program's connection is still usable.
        main.XOAKQ.PerformClick()
        Forms.Xoaketquacu.xoabl.Checked = True
        Using boxes As New MessageBoxes(DialogResult.Yes)
            Forms.Xoaketquacu.Command1.PerformClick()
        End Using
        Assert.Equal(0, Count("bailam"))
    End Sub

    <Fact>
    Public Sub AboutGuideAndFreeShowTheirContent()
        Dim main As AutoMark.Main = StartProgram()
        main.ABOUT.PerformClick()
        Dim info = AutoMark.My.MyProject.Application.Info
        Assert.Equal({info.ProductName, "Phiên bản " & info.Version.ToString(), info.Copyright},
                     {Forms.AboutAutoMark.Label1.Text, Forms.AboutAutoMark.Label2.Text, Forms.AboutAutoMark.Label3.Text})
        Forms.AboutAutoMark.Command1.PerformClick()
        Assert.False(Forms.AboutAutoMark.Visible)
        main.GUIDE.PerformClick()
        Assert.True(Forms.ThongtinCanbiet.Text1.ReadOnly)
        Assert.Contains("CHẤM BÀI TỰ ĐỘNG", Forms.ThongtinCanbiet.Text1.Text)
        Using boxes As New MessageBoxes()
            ' FREE shows exactly one box and then the trial-registration form.
            main.FREE.PerformClick()
            Assert.Single(boxes.Texts)
        End Using
        Assert.True(Forms.dangkithu.Visible)
        Assert.Contains("lienhe@vendor.example", Forms.dangkithu.Label3.Text)
        ' None of these jobs locks the menus.
        Assert.True(Unlocked(main))
    End Sub
End Class

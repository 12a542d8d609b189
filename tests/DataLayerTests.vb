Imports AutoMark.DiskUtil_Module
Imports AutoMark.Module_Connect

''' <summary>
''' xUnit creates a new instance for each Fact, so the constructor calls FreshFolder before every
''' test.
''' </summary>
Public Class DataLayerTests
    Private Const Pwd As String = "mk1"

    Public Sub New()
        FreshFolder()
    End Sub

    Private Sub RegisterTrial()
        ' The 10 is the run count that the countdown test counts down from.
        Assert.True(luuMatKhau("TEST VERSION", "01/01/2026", Now.ToString("dd/MM/yyyy"), Pwd, 10, tenfileSys))
    End Sub

    <Fact>
    Public Sub TrialRegistrationWritesTheLicenceFile()
        RegisterTrial()
        Assert.True(File.Exists(Path.Combine(Folder, "lib", "system.dll")))
        ' A trial licence gives -1 from checkLicenseKey; the password test expects the same value
        ' after a change.
        Assert.Equal(-1, checkLicenseKey(tenfileSys))
        Assert.Equal("TEST VERSION", getProductKey(tenfileSys))
    End Sub

    <Fact>
    Public Sub PasswordIsCheckedAndChanged()
        RegisterTrial()
        Assert.True(checkPassword(Pwd, tenfileSys))
        Assert.False(checkPassword("sai", tenfileSys))
        ' A wrong old password gives -1 and leaves the password unchanged; the right one gives 0,
        ' after which only the new password passes.
        Assert.Equal(-1S, changePassword("sai", "moi", tenfileSys))
        Assert.Equal(0S, changePassword(Pwd, "moi", tenfileSys))
        Assert.False(checkPassword(Pwd, tenfileSys))
        Assert.True(checkPassword("moi", tenfileSys))
        Assert.Equal(-1, checkLicenseKey(tenfileSys))
    End Sub

    <Fact>
    Public Sub TrialRunsCountDownToTheRefusalPoint()
        RegisterTrial()
        ' Each checkSoLanDung call returns the runs left and uses one: 10 down to 1, then
        ' getSoLanDung reads 0 and a further check gives at most 0.
        For n As Integer = 10 To 1 Step -1
            Assert.Equal(n, checkSoLanDung(tenfileSys))
        Next
        Assert.Equal(0, getSoLanDung(tenfileSys))
        Assert.True(checkSoLanDung(tenfileSys) <= 0)
        ' Running out of runs leaves the password untouched.
        Assert.True(checkPassword(Pwd, tenfileSys))
    End Sub

    ' What THOAT writes before End: the access date, the rest of the licence file kept.
    <Fact>
    Public Sub NewAccessDateKeepsKeyPasswordAndRuns()
        ' An older access date and 7 runs are written, so the update shows as a change to today's
        ' date while the key, password and run count stay.
        Assert.True(luuMatKhau("TEST VERSION", "01/01/2026", "02/01/2026", Pwd, 7, tenfileSys))
        Assert.Equal(0, updateNewAccess(tenfileSys))
        Assert.Equal(Today.ToString("dd/MM/yyyy"), getSystemParam(tenfileSys, "dateAccess"))
        Assert.Equal({"TEST VERSION", Pwd, "7"}, {getProductKey(tenfileSys), getPassword(tenfileSys), getSystemParam(tenfileSys, "solan")})
    End Sub

    <Fact>
    Public Sub ChecksNameTheExamCodesMissingSubjectKeyOrCleanKey()
        Sql("insert into mon values (1, 'Toán')", "insert into dethi values (101, 1)",
            "insert into thongtindapan (filename, made, trangthai) values ('k101.jpg', 101, 1)",
            "insert into thongtindapan (filename, made, trangthai) values ('k102.jpg', 102, 1)",
            "insert into chitietdapan values ('k101.jpg', 1, 'A', 1)", "insert into chitietdapan values ('k101.jpg', 2, 'B', 1)",
            "insert into chitietdapan values ('k102.jpg', 1, '', 1)", "insert into chitietdapan values ('k102.jpg', 2, 'CD', 1)",
            "insert into bailam (filename, sbd, made, trangthai) values ('s1.jpg', '000001', 101, '1')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s2.jpg', '000002', 103, '1')",
            "insert into bailam (filename, sbd, made, trangthai) values ('s3.jpg', '000003', 104, '0')")
        ' checkdethi lists codes with no dethi row from keys and sheets alike (102 from a key; 103
        ' and 104 from sheets, including 104's sheet in state '0'); checkdapan lists 103, a
        ' state-1 sheet code with no key; checkCauTraLoiDapAn lists 102, whose key has an empty
        ' and a two-letter answer.
        Assert.Equal("102 103 104", Trim(checkdethi()))
        Assert.Equal("103", Trim(checkdapan()))
        Assert.Equal("102", Trim(checkCauTraLoiDapAn()))
        ' Adding the dethi rows, making 102's answers single letters and pointing every sheet at
        ' 101 clears all three checks.
        Sql("insert into dethi values (102, 1)", "insert into dethi values (103, 1)", "insert into dethi values (104, 1)",
            "update chitietdapan set phuongan = 'C' where filename = 'k102.jpg'", "update bailam set made = 101")
        Assert.Equal("", checkdethi() & checkdapan() & checkCauTraLoiDapAn())
    End Sub
End Class

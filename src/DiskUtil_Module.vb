''' <summary>
''' Keeps a small text file of licence and usage data and checks a product key against this machine.
''' The file holds five lines: the product key in plain text, then the licence date, the last-access
''' date, the password and a run counter, each passed through encode, followed by ten filler lines.
''' luuMatKhau creates the file. changePassword, checkSoLanDung and updateNewAccess read all five
''' lines and then reopen the file for writing, rewriting every line in that same order.
''' getSystemParam serves single fields, and checkLicenseKey rebuilds the expected key from the
''' volume serial of C:\ and the baseboard serial, then compares it with the stored key.
''' </summary>
Module DiskUtil_Module

    Private Const const_so_ngay_demo As Integer = 30
    Private Const const_so_ngay_official As Integer = 365
    Public tenfileSys As String
#Region "Encode, Decode"
    ''' <summary>
    ''' Works from the last character back to the first. Each character code is stored as its
    ''' decimal digits, written as raw characters with codes 0 to 9, and each group gets a leading
    ''' space. For example, "A" (code 65) becomes a space, then Chr(6), then Chr(5).
    ''' </summary>
    Private Function encode(ByVal s As String) As String
        Dim i As Integer
        Dim c As Integer
        encode = ""
        For i = Len(s) To 1 Step -1
            c = Asc(Mid(s, i, 1))  ' lay ky thu i trong s
            Do
                encode = Chr(c Mod 10) & encode
                c = c \ 10
            Loop Until c = 0
            encode = " " & encode
        Next i
    End Function
    ' decode to string
    Private Function decode(ByVal s As String) As String
        Dim c As Integer
        Dim i As Integer
        Dim t As Char
        decode = ""
        i = 1
        While i <= Len(s)
            c = 0
            t = Mid(s, i, 1)
            While i <= Len(s) And t = " "
                i = i + 1
                t = Mid(s, i, 1)
            End While
            While i <= Len(s) And t <> " "
                c = c * 10 + Asc(t)
                i = i + 1
                t = Mid(s, i, 1)
            End While
            decode = decode & Chr(c)
        End While
    End Function
#End Region

#Region "Read Param"
    ''' <summary>
    ''' Always reads the first five lines, even for one field. The product key comes back as stored,
    ''' the other four are decoded, and an unknown param name leaves the result at Nothing. Any
    ''' failure to open or read the file shows a message and returns the text "Null".
    ''' </summary>
    Public Function getSystemParam(ByRef fn As String, ByRef param As String) As String
        Dim pk, ld, ac, ps, on_run As String
        Dim f As Scripting.File
        Dim fs As New Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        On Error GoTo L0
        f = fs.GetFile(fn)
        ts = f.OpenAsTextStream(Scripting.IOMode.ForReading)
        pk = ts.ReadLine
        ld = ts.ReadLine
        ac = ts.ReadLine
        ps = ts.ReadLine
        on_run = ts.ReadLine
        Select Case param
            Case "productKey"
                getSystemParam = pk
            Case "dateLicense"
                getSystemParam = decode(ld)
            Case "dateAccess"
                getSystemParam = decode(ac)
            Case "password"
                getSystemParam = decode(ps)
            Case "solan"
                getSystemParam = decode(on_run)
        End Select
        ts.Close()
        Exit Function
L0:
        MsgBox("Lỗi đọc tập tin " & fn)
        getSystemParam = "Null"
    End Function
#End Region

#Region "Check Password"
    ' To check password
    ' return true if password valid
    ' return false if password invalid
    Public Function checkPassword(ByVal pwd As String, ByVal tenfile As String) As Boolean
        Dim p As String
        p = getSystemParam(tenfile, "password")
        checkPassword = (pwd = p)
    End Function

    ' eval if file exists
    Public Function checkFile(ByVal fname As String) As Boolean
        Dim fs As New Scripting.FileSystemObject
        checkFile = fs.FileExists(fname)
    End Function
#End Region

#Region "Change Password"
    ' change password
    ' return 0 if sucess
    '        -1 if old password invalid
    '        -2 have error
    Public Function changePassword(ByVal pwd As String, ByVal newpass As String, ByVal tenfile As String) As Short
        Dim pk, ld, ac, ps, on_run As String
        Dim f As Scripting.File
        Dim fs As New Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        Dim i As Integer
        Dim p, nd As String
        On Error GoTo L0
        ' read file
        f = fs.GetFile(tenfile)
        ts = f.OpenAsTextStream(Scripting.IOMode.ForReading)
        pk = ts.ReadLine()
        ld = ts.ReadLine()
        ac = ts.ReadLine()
        ps = ts.ReadLine()
        on_run = ts.ReadLine()
        ts.Close()

        ' eval pwd
        p = decode(ps)
        If pwd <> p Then
            changePassword = -1
            Exit Function
        End If

        ' save file
        ts = f.OpenAsTextStream(Scripting.IOMode.ForWriting)
        ts.WriteLine(pk)
        ts.WriteLine(ld)
        ts.WriteLine(ac)
        nd = encode(newpass)
        ts.WriteLine(nd)
        ts.WriteLine(on_run)
        Dim s As String
        s = New String(Chr(20), 50)
        For i = 1 To 10
            ts.WriteLine(s)
        Next i
        ts.Close()
        changePassword = 0
        Exit Function
L0:
        MsgBox("Lỗi đọc ghi mật khẩu")
        changePassword = -2
        Exit Function
    End Function
#End Region

#Region "Create file save Password, RegisterCode, Date... to file"
    ' create file, if have error return false
    ' if created file ok return true
    Public Function luuMatKhau(ByVal pkey As String, ByVal ngay As String, ByVal now As String, ByVal pwd As String, ByVal n As Integer, ByVal tenfile As String) As Boolean
        '--------------------------------------------------------
        Dim s As String
        Dim fs As New Scripting.FileSystemObject
        Dim f As Scripting.TextStream
        Dim i As Integer
        On Error GoTo L0
        ' create file
        f = fs.CreateTextFile(tenfile, True, False)
        ' write key
        f.WriteLine(pkey)
        ' write date
        f.WriteLine(encode(ngay))
        ' write time access to system
        f.WriteLine(encode(now))
        ' write password
        f.WriteLine(encode(pwd))
        ' write code menh de cuoi cung
        f.WriteLine(encode(n))
        ' write 10 line remain
        s = New String(Chr(20), 50)
        For i = 1 To 10
            f.WriteLine(s)
        Next i
        ' close file 
        f.Close()
        f = Nothing
        fs = Nothing
        luuMatKhau = True
        Exit Function
L0:
        s = My.Application.Info.DirectoryPath
        MsgBox("Lỗi ghi file " & tenfile & ". Hãy đặt quyền truy cập Full Control cho thư mục " & s & " và tất cả các thư mục con")
        luuMatKhau = False
        Exit Function
    End Function

#End Region

#Region "Eval So Lan UseLimit"
    ''' <summary>
    ''' Returns the counter as it was before this call, and stores one less: a stored 5 returns 5
    ''' and leaves 4. The third line is replaced with today's date as dd/MM/yyyy. A decoded value
    ''' that isn't numeric gives 0, so -1 is written. On any error the result is 0.
    ''' </summary>
    Public Function checkSoLanDung(ByVal tenfile As String) As Integer
        Dim pk, ngay, dayold, hientai, ac, ps, st, on_run As String
        Dim f As Scripting.File
        Dim fs As New Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        Dim i, n As Integer
        hientai = Now.ToString("dd/MM/yyyy")

        On Error GoTo L0
        ' read file
        f = fs.GetFile(tenfile)
        ts = f.OpenAsTextStream(Scripting.IOMode.ForReading)
        pk = ts.ReadLine
        ngay = ts.ReadLine
        dayold = ts.ReadLine
        ac = ts.ReadLine
        on_run = decode(ts.ReadLine)
        n = Val(on_run)
        ts.Close()
        ' update file
        ts = f.OpenAsTextStream(Scripting.IOMode.ForWriting)
        ts.WriteLine(pk)
        ts.WriteLine(ngay)
        ts.WriteLine(encode(hientai))
        ts.WriteLine(ac)
        on_run = encode(CStr(n - 1))
        ts.WriteLine(on_run)
        st = New String(Chr(20), 50)
        For i = 1 To 10
            ts.WriteLine(st)
        Next i
        ts.Close()
        checkSoLanDung = n
        Exit Function
L0:
        MsgBox("Lỗi khi lấy số lần sử dụng")
        checkSoLanDung = 0
        Exit Function
    End Function
#End Region

    ''' <summary>
    ''' Rewrites only the third line, the access date, and returns 0 on success or 1 on any error.
    ''' The date is padded by hand, so day 3 and month 7 become "03" and "07", and the year is kept
    ''' to four digits.
    ''' </summary>
    Public Function updateNewAccess(ByVal tenfile As String) As Integer
        Dim pk, ngay, ld, hientai, ac, ps, on_run As String
        Dim f As Scripting.File
        Dim fs As New Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        Dim i As Integer
        Dim nw As DateTime = Today
        On Error GoTo L0
        ' read file
        f = fs.GetFile(tenfile)
        ts = f.OpenAsTextStream(Scripting.IOMode.ForReading)
        pk = ts.ReadLine
        ngay = ts.ReadLine
        ld = ts.ReadLine
        hientai = CStr(Right("0" & CStr(nw.Day), 2)) & "/" & _
                  CStr(Right("0" & CStr(nw.Month), 2)) & "/" & _
                  CStr(Right("000" & CStr(nw.Year), 4))
        ac = ts.ReadLine
        ps = ts.ReadLine
        ts.Close()
        ' update file
        ts = f.OpenAsTextStream(Scripting.IOMode.ForWriting)
        ts.WriteLine(pk)
        ts.WriteLine(ngay)
        ts.WriteLine(encode(hientai))
        ts.WriteLine(ac)
        ts.WriteLine(ps)
        Dim s As String
        s = New String(Chr(20), 50)
        For i = 1 To 10
            ts.WriteLine(s)
        Next i
        ts.Close()
        updateNewAccess = 0
        Exit Function
L0:
        MsgBox("Lỗi cập nhật ngày truy cập")
        updateNewAccess = 1
        Exit Function
    End Function

#Region "GetInfo from File"
    ''' <summary>
    ''' A decoded counter or the "Null" error text that isn't numeric yields 0.
    ''' </summary>
    Public Function getSoLanDung(ByVal fn As String) As Integer
        Dim s As String
        s = getSystemParam(fn, "solan")
        getSoLanDung = Val(s)
    End Function
    Public Function getProductKey(ByVal fn As String) As String
        getProductKey = getSystemParam(fn, "productKey")
    End Function
    Public Function getPassword(ByVal fn As String) As String
        getPassword = getSystemParam(fn, "password")
    End Function
#End Region
    ' Delete a file
    Public Function deleteFile(ByVal tenfile As String) As Boolean
        Dim f As Scripting.File
        Dim fs As New Scripting.FileSystemObject
        On Error GoTo L0
        f = fs.GetFile(tenfile)
        f.Delete()
        deleteFile = True
        Exit Function
L0:
        deleteFile = False
        Exit Function
    End Function
#Region "GenRegisterCode"
    Public Declare Function getVolumeInformation Lib "kernel32.dll" Alias _
        "GetVolumeInformationA" (ByVal lpRootPathName As String, _
                                 ByVal lpVolumeNameBuffer As String, _
                                 ByVal nVolumeNameSize As Short, _
                                 ByRef lpVolumeSerialNumber As Integer, _
                                 ByRef lpmaximumComponentlength As Integer, _
                                 ByRef lpFilesystemFlags As Integer, _
                                 ByVal lpFileSystemNameBuffer As String, _
                                 ByVal nFileSystemNameSize As Integer) As Integer
    ''' <summary>
    ''' Uses the ANSI API entry with 255-character buffers for the label and the file system name,
    ''' and ignores the call's return value. The serial arrives as a signed 32-bit value, and
    ''' Math.Abs makes it non-negative.
    ''' </summary>
    Private Function GetSerialNumber(ByRef strDrive As String) As Integer
        Dim dwSerial As Integer
        Dim dwMaxFileLength As Integer
        Dim dwFileSysFlags As Integer
        Dim strVLabel As String = New String(Chr(0), 255)
        Dim strFSName As String = New String(Chr(0), 255)
        Dim RetValue As Integer
        RetValue = getVolumeInformation(strDrive, strVLabel, Len(strVLabel), _
                                        dwSerial, dwMaxFileLength, dwFileSysFlags, strFSName, Len(strFSName))
        GetSerialNumber = Math.Abs(dwSerial)
    End Function

    ''' <summary>
    ''' Queries WMI for every Win32_BaseBoard instance and joins their serial numbers with ", ".
    ''' Substring(2) drops the separator in front of the first serial, and no instances give an
    ''' empty string.
    ''' </summary>
    Private Function getSerialMainboard() As String
        ' Checking Mainboard
        Dim objWMIService As Object
        Dim colItems As Object
        Dim objItem As Object
        Dim str As String
        objWMIService = GetObject("WinMgmts:")
        str = ""
        colItems = objWMIService.InstancesOf("Win32_BaseBoard")
        For Each objItem In colItems
            str = str & ", " & objItem.SerialNumber
        Next
        If str.Length > 0 Then str = str.Substring(2)
        getSerialMainboard = str
    End Function
    ''' <summary>
    ''' The integer serial is converted to its decimal text here.
    ''' </summary>
    Public Function getRegisterCode() As String
        ' input drive full path "C:\" 
        getRegisterCode = GetSerialNumber("C:\")
    End Function
    Public Function getMainCode() As String
        getMainCode = getSerialMainboard()
    End Function

    ''' <summary>
    ''' Reverses the string and shifts each digit by five places, so that "0"-"4" become "5"-"9" and
    ''' "5"-"9" become "0"-"4"; other characters pass through. For example, "1290" is reversed to
    ''' "0921" and becomes "5476".
    ''' </summary>
    Private Function encodeSerialNumber(ByVal serial As String) As String
        Dim i As Integer
        Dim c As Char
        encodeSerialNumber = ""
        For i = serial.Length - 1 To 0 Step -1
            c = serial(i)
            If (c >= "0" And c <= "9") Then
                If Asc(c) < Asc("5") Then
                    c = Chr(Asc(c) + 5)
                Else
                    c = Chr(Asc(c) - 5)
                End If
            End If
            encodeSerialNumber = encodeSerialNumber & c
        Next
    End Function

    ' gen product Key Code
    Private Function genKey(ByVal mixserial As String, ByVal d As String, ByVal demoversion As Boolean) As String
        Dim s As String
        Dim code As String
        s = mixserial
        s = s.Substring(0, 20).ToLower()
        Dim i, some As Integer
        Dim str, s1, s2, s3, s4 As String
        Dim x As String
        str = ""
        If Not demoversion Then
            str = "QC9GNY0XJ1T2P3H4K5M6R7A8ZL"
        Else
            str = "P3H4K5M6R7A8ZLQC9GNY0XJ1T2"
        End If
        x = d & d & d
        ' gen key 20 character
        genKey = ""
        For i = 0 To s.Length - 1
            some = (Asc(s(i)) + Asc(x(i))) Mod 25
            genKey = genKey & str(some)
        Next
        s1 = genKey.Substring(0, 5)
        s2 = genKey.Substring(5, 5)
        s3 = genKey.Substring(10, 5)
        s4 = genKey.Substring(15, 5)

        If demoversion Then
            code = s1 & "-" & s2 & "-" & s3 & "-" & s4 & "-" & "1"
        Else
            code = s1 & "-" & s2 & "-" & s3 & "-" & s4 & "-" & "0"
        End If
        Return code
    End Function

    ''' <summary>
    ''' Returns -1 for the literal key "TEST VERSION", 1 when every check passes, and 0 otherwise.
    ''' The last character of the key selects demo mode, which must match the suffix that genKey
    ''' adds. The checks run in order: parse the licence date, reject a clock earlier than that
    ''' date, apply the expiry period, then compare the key.
    ''' </summary>
    Public Function checkLicenseKey(ByVal tenfile As String) As Integer
        ' read file
        Dim key As String
        Dim ds As String = "productKey"
        key = getSystemParam(tenfile, ds)
        If key.CompareTo("TEST VERSION") = 0 Then Return -1
        Dim s As String = key.Substring(key.Length - 1, 1)
        Dim d As DateTime
        Dim isDemoVersion As Boolean
        isDemoVersion = Val(s) = 1
        ds = "dateLicense"
        Dim ngaychap As String = getSystemParam(tenfile, ds)
        Dim keyCode As String
        Dim nd As DateTime
        Dim f As String
        Dim srcKey As String
        Dim targetKey As String
        keyCode = "LICENSE_KEY_SALT_PLACEHOLDER"
        ' The expected key depends on this machine's C:\ volume serial and baseboard serial, so a
        ' key made on another machine fails the final comparison.
        srcKey = encodeSerialNumber(getRegisterCode().Trim()) & encodeSerialNumber(getMainCode().Trim())
        targetKey = srcKey & keyCode
        nd = System.DateTime.Now

        f = "dd/MM/yyyy"
        ' eval datetime
        ' convert ngaylicense
        If Not System.DateTime.TryParseExact(ngaychap, _
                                             f, _
                                             New System.Globalization.CultureInfo("fr-FR"), _
                                             System.Globalization.DateTimeStyles.None, d) Then
            checkLicenseKey = 0
            Exit Function
        End If

        ' eval if system securety
        If nd.CompareTo(d) < 0 Then
            MsgBox("Ngày hệ thống không đúng, xin đặt lại cho đúng")
            checkLicenseKey = 0
            Exit Function
        End If

        ' jump to 30day from old day if demo version
        If isDemoVersion Then
            d = d.AddDays(30)
        Else
            d = d.AddDays(365)
        End If
        If d.CompareTo(nd) < 0 Then
            MsgBox("License quá hạn sử dụng " & d.ToString("dd/MM/yyyy"))
            checkLicenseKey = 0
            Exit Function
        End If

        Dim genProductKey As String
        genProductKey = genKey(targetKey, ngaychap, isDemoVersion)
        If key.CompareTo(genProductKey) = 0 Then
            checkLicenseKey = 1
        Else
            checkLicenseKey = 0
        End If
    End Function
#End Region
End Module

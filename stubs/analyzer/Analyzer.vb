' Stand-in for the vendor's analyzer, the Java program automark.AutoMark that
' AutomarkAnalyzer.Command4_Click starts as
'   java -cp "<app>\lib\*" automark.AutoMark "<output folder>" <save images True|False> "<form code>"
'        <threshold> <fill %> "<licence file, <app>\lib\system.dll>" <keepDirtySheet True|False> <black-area True|False>
' stubs/bin/java runs this program under Mono with the arguments after the class name. The program's
' folder is the licence file's folder's parent; the database is <app>/database/tracnghiem.mdb (SQLite).
'
' The sheet it reads is its own simple sheet, not the vendor's forms:
' - Square cells, ten to a row from the top left corner; the cell side is image width \ 10 pixels.
' - Rows 0-9 are the digits 0-9: columns 0-5 hold the six SBD digits, columns 6-8 the three digits of
'   the exam code (made), one marked cell a column; column 9 is not read.
' - Row 10 on: one question a row (row 10 is question 1), columns 0-3 are A-D. The number of
'   questions is image height \ cell - 10.
' - A pixel is dark when its gray level (0.299 R + 0.587 G + 0.114 B) is below the threshold
'   argument; a cell is marked when its dark pixels reach the fill argument percent of the cell.
' It analyzes thongtindapan rows with trangthai 0 (made and answers into chitietdapan, 1 point a
' question) and bailam rows with val(trangthai) = 0 (sbd, made and answers into chitietbailam), and
' sets socaucuaphieu, trangthai 1, fileoutput and nhatky. An answer is '' when blank and several
' letters when over-marked. A digit column with no or several marked cells leaves sbd or made null
' and nhatky says which digit. With the save flag True a copy of the image with the marked cells
' outlined is written to the output folder as fileoutput; else fileoutput is the sheet itself.
' The form code must be a formAutomark row; the thresholds are taken from the arguments.
' When the licence file's product key (its first line) is TEST VERSION, a run marks at most two
' answer sheets (bailam), the trial's "mỗi lần chấm 2 bài"; the others stay waiting for the next run.
' Keys are not counted.
' Not acted on: keepDirtySheet (argument 7) and the black-area filter (argument 8).
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Module Analyzer
    Dim cn As SqliteConnection
    Dim nguong As Integer
    Dim tyLe As Double
    Dim thuMucRa As String
    Dim luuAnh As Boolean
    Dim dungThu As Boolean
    ' Pixels of the sheet being read, one Integer (ARGB) a pixel, and its row width and cell side.
    Dim px() As Integer
    Dim rong, o As Integer

    Class Phieu
        Public Sbd As Object = DBNull.Value
        Public Made As Object = DBNull.Value
        Public LoiSbd As String = ""
        Public LoiMade As String = ""
        Public TraLoi As New List(Of String)
        Public FileRa As String
    End Class

    Function Main(ByVal args() As String) As Integer
        Dim app As String
        thuMucRa = args(0).Replace("\", "/")
        luuAnh = (args(1) = "True")
        dungThu = (File.ReadAllLines(args(5).Replace("\", "/"))(0) = "TEST VERSION")
        nguong = CInt(Val(args(3)))
        tyLe = Val(args(4))
        app = Path.GetDirectoryName(Path.GetDirectoryName(args(5).Replace("\", "/")))
        cn = New SqliteConnection("Data Source=" & Path.Combine(app, "database", "tracnghiem.mdb"))
        cn.Open()
        If Lenh("select count(*) from formAutomark where formcode = @p0", args(2)).ExecuteScalar() = 0 Then
            Console.WriteLine("Không có form với tên: " & args(2))
            cn.Close()
            Return 1
        End If
        If luuAnh Then Directory.CreateDirectory(thuMucRa)
        PhanTichDapAn()
        PhanTichBaiLam()
        cn.Close()
        Return 0
    End Function

    Function Lenh(ByVal sql As String, ByVal ParamArray giaTri() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, cn)
        For i As Integer = 0 To giaTri.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, giaTri(i))
        Next
        Return cmd
    End Function

    Sub PhanTichDapAn()
        Dim ds As New List(Of String)
        Dim p As Phieu
        Dim nk As String
        Using rd = Lenh("select filename from thongtindapan where trangthai = 0").ExecuteReader()
            While rd.Read()
                ds.Add(CStr(rd(0)))
            End While
        End Using
        For Each fn As String In ds
            Try
                p = DocPhieu(fn, "DA_" & Path.GetFileNameWithoutExtension(fn))
            Catch ex As Exception
                nk = "Không đọc được ảnh: " & ex.Message
                Lenh("update thongtindapan set nhatky = @p0 where filename = @p1", nk, fn).ExecuteNonQuery()
                Console.WriteLine(fn & ": " & nk)
                Continue For
            End Try
            nk = "Đã phân tích đáp án, " & p.TraLoi.Count & " câu" & NhatKyMade(p)
            Using tr = cn.BeginTransaction()
                Lenh("delete from chitietdapan where filename = @p0", fn).ExecuteNonQuery()
                For i As Integer = 0 To p.TraLoi.Count - 1
                    Lenh("insert into chitietdapan(filename, sttcau, phuongan, sodiem) values (@p0, @p1, @p2, 1)", fn, i + 1, p.TraLoi(i)).ExecuteNonQuery()
                Next
                Lenh("update thongtindapan set made = @p0, socaucuaphieu = @p1, trangthai = 1, fileoutput = @p2, nhatky = @p3 where filename = @p4", _
                     p.Made, p.TraLoi.Count, p.FileRa, nk, fn).ExecuteNonQuery()
                tr.Commit()
            End Using
            Console.WriteLine(fn & ": " & nk)
        Next
    End Sub

    Sub PhanTichBaiLam()
        Dim ds As New List(Of Object())
        Dim p As Phieu
        Dim nk As String
        Using rd = Lenh("select mafile, filename, trangthai from bailam").ExecuteReader()
            While rd.Read()
                If Not IsDBNull(rd(2)) AndAlso Val(rd(2)) = 0 Then ds.Add(New Object() {rd(0), CStr(rd(1))})
            End While
        End Using
        If dungThu AndAlso ds.Count > 2 Then ds.RemoveRange(2, ds.Count - 2)
        For Each bl As Object() In ds
            Dim mafile As Object = bl(0)
            Dim fn As String = bl(1)
            Try
                p = DocPhieu(fn, "BL" & mafile & "_" & Path.GetFileNameWithoutExtension(fn))
            Catch ex As Exception
                nk = "Không đọc được ảnh: " & ex.Message
                Lenh("update bailam set nhatky = @p0 where mafile = @p1", nk, mafile).ExecuteNonQuery()
                Console.WriteLine(fn & ": " & nk)
                Continue For
            End Try
            nk = "Đã phân tích bài làm, " & p.TraLoi.Count & " câu"
            If IsDBNull(p.Sbd) Then
                nk &= "; không đọc được SBD (chữ số " & p.LoiSbd & ")"
            Else
                nk &= "; SBD " & p.Sbd
            End If
            nk &= NhatKyMade(p)
            Using tr = cn.BeginTransaction()
                Lenh("delete from chitietbailam where mafile = @p0", mafile).ExecuteNonQuery()
                For i As Integer = 0 To p.TraLoi.Count - 1
                    Lenh("insert into chitietbailam(mafile, sttcau, phuongan) values (@p0, @p1, @p2)", mafile, i + 1, p.TraLoi(i)).ExecuteNonQuery()
                Next
                Lenh("update bailam set sbd = @p0, made = @p1, socaucuaphieu = @p2, trangthai = '1', fileoutput = @p3, nhatky = @p4 where mafile = @p5", _
                     p.Sbd, p.Made, p.TraLoi.Count, p.FileRa, nk, mafile).ExecuteNonQuery()
                tr.Commit()
            End Using
            Console.WriteLine(fn & ": " & nk)
        Next
    End Sub

    Function NhatKyMade(ByVal p As Phieu) As String
        If IsDBNull(p.Made) Then
            Return "; không đọc được mã đề (chữ số " & p.LoiMade & ")"
        Else
            Return "; mã đề " & p.Made
        End If
    End Function

    ' Reads one sheet; tenRa names the outlined copy written when the save flag is on.
    Function DocPhieu(ByVal fn As String, ByVal tenRa As String) As Phieu
        Dim p As New Phieu
        Dim bmp As Bitmap
        Dim soHang, dem, chuSo As Integer
        Dim tl, so As String
        Dim daTo As New List(Of Rectangle)

        Using anh As Image = Image.FromFile(fn.Replace("\", "/"))
            bmp = New Bitmap(anh)
        End Using
        o = bmp.Width \ 10
        If o = 0 OrElse bmp.Height \ o < 10 Then Throw New Exception("ảnh không theo mẫu phiếu")
        soHang = bmp.Height \ o
        Dim khung As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        rong = khung.Stride \ 4
        ReDim px(rong * bmp.Height - 1)
        Marshal.Copy(khung.Scan0, px, 0, px.Length)
        bmp.UnlockBits(khung)

        ' Digit columns: 0-5 SBD, 6-8 made.
        so = ""
        For cot As Integer = 0 To 8
            dem = 0
            For hang As Integer = 0 To 9
                If OTo(hang, cot) Then
                    dem += 1
                    chuSo = hang
                    daTo.Add(New Rectangle(cot * o, hang * o, o, o))
                End If
            Next
            If dem = 1 Then
                so &= CStr(chuSo)
            ElseIf cot < 6 Then
                p.LoiSbd &= IIf(p.LoiSbd = "", "", ", ") & (cot + 1) & IIf(dem = 0, " không tô", " tô nhiều ô")
            Else
                p.LoiMade &= IIf(p.LoiMade = "", "", ", ") & (cot - 5) & IIf(dem = 0, " không tô", " tô nhiều ô")
            End If
            If cot = 5 Then
                If p.LoiSbd = "" Then p.Sbd = so
                so = ""
            End If
        Next
        If p.LoiMade = "" Then p.Made = CInt(so)

        For hang As Integer = 10 To soHang - 1
            tl = ""
            For cot As Integer = 0 To 3
                If OTo(hang, cot) Then
                    tl &= Mid("ABCD", cot + 1, 1)
                    daTo.Add(New Rectangle(cot * o, hang * o, o, o))
                End If
            Next
            p.TraLoi.Add(tl)
        Next

        If luuAnh Then
            Using g As Graphics = Graphics.FromImage(bmp), but As New Pen(Color.Red, Math.Max(2, o \ 12))
                For Each r As Rectangle In daTo
                    g.DrawRectangle(but, r.X + 1, r.Y + 1, r.Width - 3, r.Height - 3)
                Next
            End Using
            p.FileRa = Path.Combine(thuMucRa, tenRa & ".jpg")
            bmp.Save(p.FileRa, ImageFormat.Jpeg)
        Else
            p.FileRa = fn
        End If
        bmp.Dispose()
        Return p
    End Function

    ' True when the cell at (row, column) has enough dark pixels.
    Function OTo(ByVal hang As Integer, ByVal cot As Integer) As Boolean
        Dim c, dem As Integer
        For y As Integer = hang * o To hang * o + o - 1
            For x As Integer = cot * o To cot * o + o - 1
                c = px(y * rong + x)
                If (((c >> 16) And 255) * 299 + ((c >> 8) And 255) * 587 + (c And 255) * 114) \ 1000 < nguong Then dem += 1
            Next
        Next
        Return dem * 100 >= tyLe * o * o
    End Function
End Module

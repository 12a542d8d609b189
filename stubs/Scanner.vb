' Stands in for the scanner reached through WIA (Windows Image Acquisition), as the SCANNER form
' reaches it: CreateObject("WIA.CommonDialog"), ShowAcquireImage(...) returning an ImageFile, and
' ImageFile.SaveFile(path). A plain device stand-in: the paper tray is the folder named by the
' environment variable AUTOMARK_SCANNER_FEED. Each acquisition feeds its next JPG page in name
' order (a page is fed once a process); when none is left it throws the COMException WIA gives for
' an empty feeder, WIA_ERROR_PAPER_EMPTY (&H80210003).
Imports System.IO
Imports System.Runtime.InteropServices

Namespace WIA

    <ProgId("WIA.CommonDialog")> _
    Public Class CommonDialog
        Private Shared daNap As New List(Of String)

        Public Function ShowAcquireImage(Optional ByVal DeviceType As Object = 0, Optional ByVal Intent As Object = 0, _
                Optional ByVal Bias As Object = 131072, Optional ByVal FormatID As Object = "{00000000-0000-0000-0000-000000000000}", _
                Optional ByVal AlwaysSelectDevice As Object = False, Optional ByVal UseCommonUI As Object = True, _
                Optional ByVal CancelError As Object = False) As ImageFile
            Dim khay As String = Environment.GetEnvironmentVariable("AUTOMARK_SCANNER_FEED")
            Dim trang As New List(Of String)
            If khay <> "" AndAlso Directory.Exists(khay) Then
                For Each f As String In Directory.GetFiles(khay)
                    If Path.GetExtension(f).ToUpper() = ".JPG" Then trang.Add(f)
                Next
            End If
            trang.Sort(StringComparer.Ordinal)
            SyncLock daNap
                For Each f As String In trang
                    If Not daNap.Contains(f) Then
                        daNap.Add(f)
                        Return New ImageFile(f)
                    End If
                Next
            End SyncLock
            Throw New COMException("Hết giấy trong khay máy quét", &H80210003)
        End Function
    End Class

    Public Class ImageFile
        Private trang As String

        Friend Sub New(ByVal f As String)
            trang = f
        End Sub

        Public Sub SaveFile(ByVal Filename As String)
            File.Copy(trang, Filename)
        End Sub
    End Class

End Namespace

' Stand-in for the Windows Script Runtime (Scripting.FileSystemObject, File, TextStream): the
' members the program calls, over System.IO. Text files are read and written one byte a character.
Imports System.IO

Namespace Scripting
    ''' <summary>
    ''' Maps the Script Runtime file calls onto System.IO: FileSystemObject hands out File and
    ''' TextStream objects, and each TextStream only reads or only writes, as its FileStream allows.
    ''' </summary>
    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    <Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
    Public Class FileSystemObject
        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return IO.File.Exists(FileSpec)
        End Function

        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            Return Directory.Exists(FolderSpec)
        End Function

        Public Sub CreateFolder(ByVal Path As String)
            Directory.CreateDirectory(Path)
        End Sub

        Public Function GetFile(ByVal FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then Throw New FileNotFoundException("File not found", FilePath)
            Return New File(FilePath)
        End Function

        ''' <summary>
        ''' Unicode is ignored here, so text is always one byte a character; the real CreateTextFile
        ''' writes Unicode text when it is True.
        ''' </summary>
        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            If Not Overwrite AndAlso IO.File.Exists(FileName) Then Throw New IOException("File already exists")
            Return New TextStream(New FileStream(FileName, FileMode.Create, FileAccess.Write))
        End Function

        Public Sub CopyFile(ByVal Source As String, ByVal Destination As String, Optional ByVal OverWriteFiles As Boolean = True)
            IO.File.Copy(Source, Destination, OverWriteFiles)
        End Sub
    End Class

    Public Class File
        Private ReadOnly path As String

        Friend Sub New(ByVal p As String)
            path = p
        End Sub

        Public Function OpenAsTextStream(Optional ByVal IOMode As IOMode = IOMode.ForReading) As TextStream
            Select Case IOMode
                Case IOMode.ForWriting : Return New TextStream(New FileStream(path, FileMode.Create, FileAccess.Write))
                Case IOMode.ForAppending : Return New TextStream(New FileStream(path, FileMode.Append, FileAccess.Write))
                Case Else : Return New TextStream(New FileStream(path, FileMode.Open, FileAccess.Read))
            End Select
        End Function

        Public Sub Delete()
            IO.File.Delete(path)
        End Sub
    End Class

    Public Class TextStream
        Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Private ReadOnly reader As StreamReader
        Private ReadOnly writer As StreamWriter

        Friend Sub New(ByVal s As FileStream)
            If s.CanRead Then reader = New StreamReader(s, Latin1) Else writer = New StreamWriter(s, Latin1)
        End Sub

        Public Function ReadLine() As String
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Throw New EndOfStreamException("Input past end of file")
            Return line
        End Function

        Public Sub WriteLine(Optional ByVal Text As String = "")
            writer.Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            If reader IsNot Nothing Then reader.Close()
            If writer IsNot Nothing Then writer.Close()
        End Sub
    End Class
End Namespace

Option Strict Off
Option Explicit On
Module mShellExecute
	' How the opened program's window is shown (the shell's SW_ values).
	Public Enum EShellShowConstants
		SW_NORMAL = 1
		SW_SHOWDEFAULT = 10
	End Enum

	' Opens sFile with the desktop's program for it (sOperation is the shell verb, "open").
	' Returns False when nothing could open it; the callers go on either way.
	Public Function ShellEx(ByVal sFile As String, Optional ByVal eShowCmd As EShellShowConstants = EShellShowConstants.SW_NORMAL, Optional ByVal sParameters As String = "", Optional ByVal sDefaultDir As String = "", Optional ByVal sOperation As String = "open", Optional ByVal Owner As Integer = 0) As Boolean
		Dim psi As New ProcessStartInfo(sFile, sParameters)
		psi.UseShellExecute = True
		psi.Verb = sOperation
		psi.WorkingDirectory = sDefaultDir
		psi.WindowStyle = ProcessWindowStyle.Normal
		Try
			Process.Start(psi)
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function
End Module

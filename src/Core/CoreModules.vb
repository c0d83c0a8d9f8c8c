Namespace Core

	Public Module CommonModule
		Public Function GetVersionInfo(Of T)() As Version
			Return GetType(T).Assembly.GetName().Version
		End Function

		Public Function GetVersionNumber(Of T)() As Long
			Return GetVersionNumber(GetVersionInfo(Of T)())
		End Function

		' 16 bits each for major, minor, build and revision.
		Public Function GetVersionNumber(version As Version) As Long
			Return (CLng(version.Major) << 48) Or (CLng(Math.Max(0, version.Minor)) << 32) Or (CLng(Math.Max(0, version.Build)) << 16) Or Math.Max(0, version.Revision)
		End Function

		' "major.minor.build" of a GetVersionNumber value.
		Public Function GetVersion(number As Long) As String
			Return $"{(number >> 48) And &HFFFF}.{(number >> 32) And &HFFFF}.{(number >> 16) And &HFFFF}"
		End Function

		' Opens the local copy of a downloaded server file with the program the desktop associates with it.
		Public Function RunFile(fileInfo As Communication.RemoteFileInfoBase) As xUtils.xResult
			Try
				Dim path = fileInfo.GetLocalFilePath()
				If Not IO.File.Exists(path) Then Return New xUtils.xResult($"The file {fileInfo.RemoteFileName} has not been downloaded")
				Process.Start(New ProcessStartInfo(path) With {.UseShellExecute = True})
				Return New xUtils.xResult()
			Catch ex As Exception
				Return New xUtils.xResult(ex)
			End Try
		End Function
	End Module

	Public Module ClientModule
		' This client installation: the machine's hardware key.
		Public ReadOnly Property ClientId As String
			Get
				Return Licensing.LicenseHelper.GetHardwareKey()
			End Get
		End Property
	End Module

	Public Interface ISplashStatusDisplay
		Sub UpdateLabel(text As String)
	End Interface

	Public Interface ISplashLicenseDisplay
		Sub UpdateLicense(license As Licensing.BmsLicense)
	End Interface

End Namespace

' In the root namespace: ctlLogin (which imports only Core.Setting) and frmStart both reach it.
Public Module BelnorexModule
	Public Property TraceSwitch As New System.Diagnostics.TraceSwitch("Belnorex", "BMS client trace level", "Info")
End Module

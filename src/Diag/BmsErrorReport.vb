Imports System.IO
Imports System.Text
Imports System.Threading

' Namespace Logging: Program and StartupManager both import it.
Namespace Logging

	''' <summary>Extra lines for every error report; each function is evaluated when a report is built.</summary>
	Public NotInheritable Class BmsErrorContextProvider
		Private Sub New()
		End Sub
		Public Shared ReadOnly Property AdditionalData As New Dictionary(Of String, Func(Of String))
	End Class

	''' <summary>Catches unhandled errors, writes each to a log file and shows it to the user.</summary>
	Public NotInheritable Class BmsErrorReport
		Public Enum AppTypeEnum
			Win
			Desktop
		End Enum

		Private Sub New()
		End Sub

		Public Shared ReadOnly Property IsInitialised As Boolean
		Public Shared ReadOnly Property AppType As AppTypeEnum

		''' <summary>Hooks the WinForms and AppDomain unhandled-exception events once; later calls set the app type.</summary>
		Public Shared Sub InitialiseWinForms(app As AppTypeEnum)
			_AppType = app
			If IsInitialised Then Return
			Try
				Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
			Catch ex As InvalidOperationException
				' Windows already exist: WinForms keeps its current mode.
			End Try
			AddHandler Application.ThreadException, Sub(s, e) Report(e.Exception)
			AddHandler AppDomain.CurrentDomain.UnhandledException, Sub(s, e) Report(TryCast(e.ExceptionObject, Exception))
			_IsInitialised = True
		End Sub

		''' <summary>Writes the report to the log folder and shows it in a plain dialog.</summary>
		Public Shared Sub Report(ex As Exception)
			If ex Is Nothing Then Return
			Dim text = BuildReport(ex)
			Dim file As String = Nothing
			Try
				Dim folder = Path.Combine(Paths.GetBaseStoragePath(), "logs")
				Directory.CreateDirectory(folder)
				file = Path.Combine(folder, $"error-{Date.Now:yyyyMMdd-HHmmss-fff}.txt")
				IO.File.WriteAllText(file, text)
			Catch logEx As Exception
				Trace.WriteLine($"Could not write the error report: {logEx.Message}")
			End Try
			Trace.WriteLine(text)
			MessageBox.Show($"An unexpected error occurred:{Environment.NewLine}{Environment.NewLine}{ex.Message}" &
							If(file Is Nothing, "", $"{Environment.NewLine}{Environment.NewLine}The details were saved to {file}"),
							"Belnorex BMS - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Sub

		Private Shared Function BuildReport(ex As Exception) As String
			Dim sb As New StringBuilder
			sb.AppendLine($"Time: {Date.Now:yyyy-MM-dd HH:mm:ss}")
			sb.AppendLine($"Application: {AppType}, version {GetType(BmsErrorReport).Assembly.GetName().Version}")
			sb.AppendLine($"Computer: {Environment.MachineName}, OS: {Environment.OSVersion}")
			For Each kv In BmsErrorContextProvider.AdditionalData.ToList()
				Dim value As String
				Try
					value = kv.Value.Invoke()
				Catch e As Exception
					value = $"(unavailable: {e.Message})"
				End Try
				sb.AppendLine($"{kv.Key}: {value}")
			Next
			sb.AppendLine()
			sb.AppendLine(Extensions.ToFullMessage(ex))
			Return sb.ToString()
		End Function
	End Class

End Namespace

Namespace Diag

	Public Module DiagInfoModule
		Public Function GetComputerName() As String
			Return Environment.MachineName
		End Function
	End Module

End Namespace

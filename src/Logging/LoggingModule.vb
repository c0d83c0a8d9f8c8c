Imports System.Runtime.CompilerServices

''' <summary>
''' Trace logging, filtered by BelnorexModule.TraceSwitch. A root-namespace module, so every form
''' reaches xInfo/xError/ex.Report whether or not it imports Belnorex.Logging.
''' </summary>
Public Module LoggingModule

	Public Sub xInfo(message As String)
		Trace.WriteLineIf(BelnorexModule.TraceSwitch.TraceInfo, $"{Date.Now:yyyy-MM-dd HH:mm:ss} INFO  {message}")
	End Sub

	Public Sub xError(message As String)
		Trace.WriteLineIf(BelnorexModule.TraceSwitch.TraceError, $"{Date.Now:yyyy-MM-dd HH:mm:ss} ERROR {message}")
	End Sub

	''' <summary>Logs a handled exception with a note of where it happened, without a dialog.</summary>
	<Extension>
	Public Sub Report(ex As Exception, message As String)
		xError($"{message}: {Extensions.ToFullMessage(ex)}")
	End Sub

End Module

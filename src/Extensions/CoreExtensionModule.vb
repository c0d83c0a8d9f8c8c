Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports DevExpress.Data.Filtering

Namespace Extensions

	''' <summary>General non-UI extensions (exceptions, tasks, conversions, streams).</summary>
	Public Module CoreExtensionModule

		''' <summary>Type, message and stack of the exception and every inner exception.</summary>
		<Extension>
		Public Function ToFullMessage(ex As Exception) As String
			Dim sb As New StringBuilder
			Dim level = 0
			For Each e In Flatten(ex)
				If level > 0 Then sb.AppendLine().AppendLine("---- Inner exception ----")
				sb.AppendLine($"{e.GetType().FullName}: {e.Message}")
				If e.StackTrace IsNot Nothing Then sb.AppendLine(e.StackTrace)
				level += 1
			Next
			Return sb.ToString().TrimEnd()
		End Function

		''' <summary>The messages of the exception and its inner exceptions, one per line.</summary>
		<Extension>
		Public Function ToSummaryMessage(ex As Exception) As String
			Return String.Join(Environment.NewLine, Flatten(ex).Select(Function(e) e.Message).Distinct())
		End Function

		Private Iterator Function Flatten(ex As Exception) As IEnumerable(Of Exception)
			If ex Is Nothing Then Return
			Yield ex
			Dim agg = TryCast(ex, AggregateException)
			If agg IsNot Nothing Then
				For Each inner In agg.InnerExceptions
					For Each e In Flatten(inner)
						Yield e
					Next
				Next
			Else
				For Each e In Flatten(ex.InnerException)
					Yield e
				Next
			End If
		End Function

		''' <summary>Fire and forget: a failure is written to the trace instead of being lost.</summary>
		<Extension>
		Public Sub DoNotAwait(task As Task)
			If task Is Nothing Then Return
			task.ContinueWith(Sub(t) Trace.WriteLine($"Background task failed: {t.Exception.ToFullMessage()}"),
							  TaskContinuationOptions.OnlyOnFaulted)
		End Sub

		''' <summary>Runs the action on the control's UI thread (waiting for it).</summary>
		<Extension>
		Public Sub UIThreadInvoke(control As Control, action As Action)
			If control IsNot Nothing AndAlso control.IsHandleCreated AndAlso control.InvokeRequired Then
				control.Invoke(action)
			Else
				action()
			End If
		End Sub

		''' <summary>Runs the action on the UI thread of the program's first open form.</summary>
		Public Sub UIThreadInvoke(action As Action)
			UIThreadInvoke(If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing), action)
		End Sub

		''' <summary>Converts a list of ids (e.g. to OperandValues for an In criteria).</summary>
		<Extension>
		Public Function ConvertTo(Of TResult)(ids As IEnumerable(Of Integer), converter As Func(Of Integer, TResult)) As IEnumerable(Of TResult)
			Return ids.Select(converter).ToList()
		End Function

		<Extension>
		Public Function ConvertTo(Of TSource, TResult)(source As IEnumerable, converter As Func(Of TSource, TResult)) As IEnumerable(Of TResult)
			Return source.Cast(Of TSource)().Select(converter).ToList()
		End Function

		''' <summary>1536 -> "1.5 KB".</summary>
		<Extension>
		Public Function ToFileSizeDisplay(size As Long) As String
			Dim units = {"bytes", "KB", "MB", "GB", "TB"}
			Dim value As Double = size
			Dim unit = 0
			While Math.Abs(value) >= 1024 AndAlso unit < units.Length - 1
				value /= 1024
				unit += 1
			End While
			Return If(unit = 0, $"{size} bytes", $"{value:0.#} {units(unit)}")
		End Function

		''' <summary>"blue whale" -> "BlueWhale".</summary>
		<Extension>
		Public Function ToCamelCase(text As String) As String
			If String.IsNullOrEmpty(text) Then Return text
			Return String.Concat(text.Split({" "c, "_"c, "-"c}, StringSplitOptions.RemoveEmptyEntries).
								 Select(Function(w) Char.ToUpperInvariant(w(0)) & w.Substring(1)))
		End Function

		Public Function IsNumericType(t As Type) As Boolean
			If t Is Nothing Then Return False
			t = If(Nullable.GetUnderlyingType(t), t)
			If t.IsEnum Then Return False
			Select Case Type.GetTypeCode(t)
				Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
					 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
					Return True
			End Select
			Return False
		End Function

		''' <summary>Australian phone display: 0412345678 -> "0412 345 678", 0298765432 -> "(02) 9876 5432".</summary>
		<Extension>
		Public Function ToPhoneDisplay(phone As String) As String
			If String.IsNullOrEmpty(phone) Then Return ""
			Dim d = New String(phone.Where(AddressOf Char.IsDigit).ToArray())
			If d.StartsWith("61") AndAlso d.Length = 11 Then d = "0" & d.Substring(2)
			If d.Length = 10 AndAlso d.StartsWith("04") Then Return $"{d.Substring(0, 4)} {d.Substring(4, 3)} {d.Substring(7)}"
			If d.Length = 10 AndAlso (d.StartsWith("13") OrElse d.StartsWith("18")) Then Return $"{d.Substring(0, 4)} {d.Substring(4, 3)} {d.Substring(7)}"
			If d.Length = 10 Then Return $"({d.Substring(0, 2)}) {d.Substring(2, 4)} {d.Substring(6)}"
			If d.Length = 8 Then Return $"{d.Substring(0, 4)} {d.Substring(4)}"
			Return phone
		End Function

		''' <summary>The text as a UTF-8 stream positioned at its start.</summary>
		<Extension>
		Public Function AsStream(text As String) As Stream
			Return New MemoryStream(Encoding.UTF8.GetBytes(If(text, "")))
		End Function

		''' <summary>The whole stream's content as UTF-8 text.</summary>
		<Extension>
		Public Function AsString(stream As MemoryStream) As String
			Return Encoding.UTF8.GetString(stream.ToArray())
		End Function

		<Extension>
		Public Function ToCheckState(value As Boolean?) As CheckState
			If Not value.HasValue Then Return CheckState.Indeterminate
			Return If(value.Value, CheckState.Checked, CheckState.Unchecked)
		End Function

		<Extension>
		Public Function ToNullable(state As CheckState) As Boolean?
			If state = CheckState.Indeterminate Then Return Nothing
			Return state = CheckState.Checked
		End Function

		<Extension>
		Public Function ToDefaultBoolean(value As Boolean?) As DevExpress.Utils.DefaultBoolean
			If Not value.HasValue Then Return DevExpress.Utils.DefaultBoolean.Default
			Return If(value.Value, DevExpress.Utils.DefaultBoolean.True, DevExpress.Utils.DefaultBoolean.False)
		End Function

		<Extension>
		Public Function ToDefaultBoolean(value As Boolean) As DevExpress.Utils.DefaultBoolean
			Return ToDefaultBoolean(New Boolean?(value))
		End Function

		''' <summary>Whether all the given modifier keys are held.</summary>
		<Extension>
		Public Function [Is](keys As Keys, flag As Keys) As Boolean
			Return (keys And flag) = flag
		End Function

		''' <summary>Whether the field is the named property (e.g. a Changed event's PropertyName).</summary>
		<Extension>
		Public Function [Is](field As OperandProperty, propertyName As String) As Boolean
			Return field IsNot Nothing AndAlso String.Equals(field.PropertyName, propertyName, StringComparison.Ordinal)
		End Function

		''' <summary>The server's current date and time.</summary>
		Public Function GetCurrentDate() As Date
			Return Communication.CommunicationModule.CurrentBmsClient.GetServerDate()
		End Function

	End Module

End Namespace

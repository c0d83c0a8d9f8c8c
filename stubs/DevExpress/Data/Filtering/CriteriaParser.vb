' Stand-in for DevExpress.Data.Filtering (not served here): the parser behind CriteriaOperator.Parse
' (the criteria language: [paths], ? parameters, literals, operators, functions, aggregates, joins).
Imports System.Globalization

Namespace DevExpress.Data.Filtering
	Friend Class CriteriaParser
		Private ReadOnly s As String
		Private ReadOnly params As Object()
		Private pos As Integer
		Private paramIndex As Integer
		Private Shared ReadOnly AggregateNames As String() = {"Count", "Sum", "Min", "Max", "Avg", "Exists", "Single"}

		Public Sub New(text As String, parameters As Object())
			s = If(text, "")
			params = If(parameters, New Object() {})
		End Sub

		Public Function ParseAll() As CriteriaOperator
			SkipWs()
			If pos >= s.Length Then Return Nothing
			Dim result = ParseOr()
			SkipWs()
			If pos < s.Length Then Fail("unexpected '" & s(pos) & "'")
			Return result
		End Function

		Private Sub Fail(message As String)
			Throw New CriteriaParserException("Criteria parse error at " & pos & " (" & message & ") in: " & s)
		End Sub

		Private Sub SkipWs()
			While pos < s.Length AndAlso Char.IsWhiteSpace(s(pos))
				pos += 1
			End While
		End Sub

		Private Function Peek(text As String) As Boolean
			SkipWs()
			Return String.Compare(s, pos, text, 0, text.Length, StringComparison.Ordinal) = 0
		End Function

		Private Function Accept(text As String) As Boolean
			If Not Peek(text) Then Return False
			pos += text.Length
			Return True
		End Function

		Private Sub Expect(text As String)
			If Not Accept(text) Then Fail("expected '" & text & "'")
		End Sub

		Private Shared Function IsIdentChar(c As Char) As Boolean
			Return Char.IsLetterOrDigit(c) OrElse c = "_"c
		End Function

		''' <summary>Consumes a keyword (case-insensitive) that is not followed by an identifier character.</summary>
		Private Function AcceptKeyword(word As String) As Boolean
			SkipWs()
			If pos + word.Length > s.Length OrElse String.Compare(s, pos, word, 0, word.Length, StringComparison.OrdinalIgnoreCase) <> 0 Then Return False
			If pos + word.Length < s.Length AndAlso IsIdentChar(s(pos + word.Length)) Then Return False
			pos += word.Length
			Return True
		End Function

		Private Function ParseOr() As CriteriaOperator
			Dim list As New List(Of CriteriaOperator) From {ParseAnd()}
			While AcceptKeyword("Or") OrElse Accept("||")
				list.Add(ParseAnd())
			End While
			Return If(list.Count = 1, list(0), New GroupOperator(GroupOperatorType.Or, list))
		End Function

		Private Function ParseAnd() As CriteriaOperator
			Dim list As New List(Of CriteriaOperator) From {ParseNot()}
			While AcceptKeyword("And") OrElse Accept("&&")
				list.Add(ParseNot())
			End While
			Return If(list.Count = 1, list(0), New GroupOperator(GroupOperatorType.And, list))
		End Function

		Private Function ParseNot() As CriteriaOperator
			If AcceptKeyword("Not") Then Return New NotOperator(ParseNot())
			If Peek("!") AndAlso Not Peek("!=") Then
				pos += 1
				Return New NotOperator(ParseNot())
			End If
			Return ParseComparison()
		End Function

		Private Function ParseComparison() As CriteriaOperator
			Dim left = ParseBitwise()
			Dim negate = False
			Dim save = pos
			If AcceptKeyword("Not") Then
				negate = True
				If Not (PeekKeyword("Like") OrElse PeekKeyword("In") OrElse PeekKeyword("Between")) Then
					pos = save
					negate = False
				End If
			End If
			Dim result As CriteriaOperator = Nothing
			If Accept("==") OrElse Accept("=") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.Equal)
			ElseIf Accept("<>") OrElse Accept("!=") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.NotEqual)
			ElseIf Accept("<=") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.LessOrEqual)
			ElseIf Accept(">=") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.GreaterOrEqual)
			ElseIf Accept("<") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.Less)
			ElseIf Accept(">") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.Greater)
			ElseIf AcceptKeyword("Like") Then
				result = New BinaryOperator(left, ParseBitwise(), BinaryOperatorType.Like)
			ElseIf AcceptKeyword("Between") Then
				Expect("(")
				Dim b = ParseOr()
				Expect(",")
				Dim e = ParseOr()
				Expect(")")
				result = New BetweenOperator(left, b, e)
			ElseIf AcceptKeyword("In") Then
				Expect("(")
				Dim items As New List(Of CriteriaOperator)
				If Not Accept(")") Then
					Do
						items.Add(ParseOr())
					Loop While Accept(",")
					Expect(")")
				End If
				result = New InOperator(left, items.ToArray())
			ElseIf AcceptKeyword("Is") Then
				Dim negated = AcceptKeyword("Not")
				If Not AcceptKeyword("Null") Then Fail("expected Null")
				result = New UnaryOperator(UnaryOperatorType.IsNull, left)
				If negated Then result = New NotOperator(result)
			Else
				Return left
			End If
			Return If(negate, New NotOperator(result), result)
		End Function

		Private Function PeekKeyword(word As String) As Boolean
			Dim save = pos
			Dim ok = AcceptKeyword(word)
			pos = save
			Return ok
		End Function

		Private Function ParseBitwise() As CriteriaOperator
			Dim left = ParseAdditive()
			Do
				If Peek("&") AndAlso Not Peek("&&") Then
					pos += 1
					left = New BinaryOperator(left, ParseAdditive(), BinaryOperatorType.BitwiseAnd)
				ElseIf Peek("|") AndAlso Not Peek("||") Then
					pos += 1
					left = New BinaryOperator(left, ParseAdditive(), BinaryOperatorType.BitwiseOr)
				ElseIf Peek("^") AndAlso Not Peek("^.") Then
					pos += 1
					left = New BinaryOperator(left, ParseAdditive(), BinaryOperatorType.BitwiseXor)
				Else
					Return left
				End If
			Loop
		End Function

		Private Function ParseAdditive() As CriteriaOperator
			Dim left = ParseMultiplicative()
			Do
				If Accept("+") Then
					left = New BinaryOperator(left, ParseMultiplicative(), BinaryOperatorType.Plus)
				ElseIf Accept("-") Then
					left = New BinaryOperator(left, ParseMultiplicative(), BinaryOperatorType.Minus)
				Else
					Return left
				End If
			Loop
		End Function

		Private Function ParseMultiplicative() As CriteriaOperator
			Dim left = ParseUnary()
			Do
				If Accept("*") Then
					left = New BinaryOperator(left, ParseUnary(), BinaryOperatorType.Multiply)
				ElseIf Accept("/") Then
					left = New BinaryOperator(left, ParseUnary(), BinaryOperatorType.Divide)
				ElseIf Accept("%") Then
					left = New BinaryOperator(left, ParseUnary(), BinaryOperatorType.Modulo)
				Else
					Return left
				End If
			Loop
		End Function

		Private Function ParseUnary() As CriteriaOperator
			If Accept("-") Then
				Dim operand = ParseUnary()
				Dim v = TryCast(operand, OperandValue)
				If v IsNot Nothing AndAlso v.Value IsNot Nothing AndAlso Helpers.ExpressionEvaluator.IsNumber(v.Value) AndAlso Not OperandValue.FormatValue(v.Value).StartsWith("-") Then
					Return New OperandValue(Helpers.ExpressionEvaluator.Negate(v.Value))
				End If
				Return New UnaryOperator(UnaryOperatorType.Minus, operand)
			End If
			If Accept("+") Then Return New UnaryOperator(UnaryOperatorType.Plus, ParseUnary())
			If Accept("~") Then Return New UnaryOperator(UnaryOperatorType.BitwiseNot, ParseUnary())
			Return ParsePrimary()
		End Function

		Private Function ParsePrimary() As CriteriaOperator
			SkipWs()
			If pos >= s.Length Then Fail("unexpected end")
			Dim c = s(pos)
			Select Case True
				Case c = "("c
					pos += 1
					Dim inner = ParseOr()
					Expect(")")
					Return inner
				Case c = "?"c
					pos += 1
					Dim value As Object = If(paramIndex < params.Length, params(paramIndex), Nothing)
					paramIndex += 1
					Return CriteriaOperator.ToOperand(value)
				Case c = "'"c
					Return New OperandValue(ReadString())
				Case c = "#"c
					Return New OperandValue(ReadDate())
				Case c = "{"c
					Dim close = s.IndexOf("}"c, pos)
					If close < 0 Then Fail("unclosed {")
					Dim g = Guid.Parse(s.Substring(pos + 1, close - pos - 1))
					pos = close + 1
					Return New OperandValue(g)
				Case Char.IsDigit(c) OrElse (c = "."c AndAlso pos + 1 < s.Length AndAlso Char.IsDigit(s(pos + 1)))
					Return New OperandValue(ReadNumber())
				Case c = "["c
					Dim close = s.IndexOf("]"c, pos)
					If close < 0 Then Fail("unclosed [")
					Dim name = s.Substring(pos + 1, close - pos - 1).Trim()
					pos = close + 1
					Return ParsePostfix(name)
				Case IsIdentChar(c) OrElse c = "^"c
					Return ParseIdentifier()
			End Select
			Fail("unexpected '" & c & "'")
			Return Nothing
		End Function

		Private Function ParseIdentifier() As CriteriaOperator
			Dim segments As New List(Of String)
			Do
				SkipWs()
				Dim start = pos
				If pos < s.Length AndAlso s(pos) = "^"c Then
					pos += 1
				Else
					While pos < s.Length AndAlso IsIdentChar(s(pos))
						pos += 1
					End While
				End If
				If pos = start Then Fail("expected a name")
				segments.Add(s.Substring(start, pos - start))
				If Peek("(") Then
					Dim name = segments(segments.Count - 1)
					segments.RemoveAt(segments.Count - 1)
					Dim path = String.Join(".", segments)
					pos += 1
					Dim args = ReadArguments()
					Return MakeCall(path, name, args, Nothing)
				End If
				If pos < s.Length AndAlso s(pos) = "."c AndAlso pos + 1 < s.Length AndAlso (IsIdentChar(s(pos + 1)) OrElse s(pos + 1) = "^"c) Then
					pos += 1
				Else
					Exit Do
				End If
			Loop
			If segments.Count = 1 Then
				Select Case segments(0).ToLowerInvariant()
					Case "true" : Return New OperandValue(True)
					Case "false" : Return New OperandValue(False)
					Case "null" : Return New OperandValue(Nothing)
				End Select
			End If
			Return ParsePostfix(String.Join(".", segments))
		End Function

		''' <summary>After a property: an optional [condition], then an optional .Aggregate(expression).</summary>
		Private Function ParsePostfix(path As String) As CriteriaOperator
			Dim condition As CriteriaOperator = Nothing
			Dim hasCondition = False
			If Peek("[") Then
				pos += 1
				hasCondition = True
				If Not Accept("]") Then
					condition = ParseOr()
					Expect("]")
				End If
			End If
			If pos < s.Length AndAlso s(pos) = "."c Then
				Dim save = pos
				pos += 1
				Dim start = pos
				While pos < s.Length AndAlso IsIdentChar(s(pos))
					pos += 1
				End While
				Dim name = s.Substring(start, pos - start)
				If name <> "" AndAlso Accept("(") Then Return MakeCall(path, name, ReadArguments(), condition)
				pos = save
			End If
			If hasCondition OrElse path.StartsWith("<") Then Return MakeAggregate(path, Aggregate.Exists, Nothing, condition)
			Return New OperandProperty(path)
		End Function

		Private Function ReadArguments() As List(Of CriteriaOperator)
			Dim args As New List(Of CriteriaOperator)
			If Accept(")") Then Return args
			Do
				args.Add(ParseOr())
			Loop While Accept(",")
			Expect(")")
			Return args
		End Function

		Private Function MakeCall(path As String, name As String, args As List(Of CriteriaOperator), condition As CriteriaOperator) As CriteriaOperator
			Dim agg = AggregateNames.FirstOrDefault(Function(a) String.Equals(a, name, StringComparison.OrdinalIgnoreCase))
			Dim isAggregate = agg IsNot Nothing AndAlso args.Count <= 1
			If path <> "" OrElse isAggregate Then
				If agg Is Nothing OrElse args.Count > 1 Then Fail("unknown aggregate " & name)
				Return MakeAggregate(path, CType([Enum].Parse(GetType(Aggregate), agg), Aggregate), If(args.Count = 1, args(0), Nothing), condition)
			End If
			Dim type As FunctionOperatorType
			If [Enum].TryParse(name, True, type) AndAlso type <> FunctionOperatorType.Custom AndAlso type <> FunctionOperatorType.None Then Return New FunctionOperator(type, args)
			Return New FunctionOperator(name, args.ToArray())
		End Function

		Private Shared Function MakeAggregate(path As String, type As Aggregate, expression As CriteriaOperator, condition As CriteriaOperator) As CriteriaOperator
			If path.StartsWith("<") AndAlso path.EndsWith(">") Then Return New JoinOperand(path.Substring(1, path.Length - 2).Trim(), condition, type, expression)
			If type = Aggregate.Exists AndAlso expression Is Nothing AndAlso path <> "" Then Return New ContainsOperator(path, condition)
			Return New AggregateOperand(path, expression, type, condition)
		End Function

		Private Function ReadString() As String
			Dim sb As New System.Text.StringBuilder()
			pos += 1
			Do
				If pos >= s.Length Then Fail("unclosed string")
				If s(pos) = "'"c Then
					If pos + 1 < s.Length AndAlso s(pos + 1) = "'"c Then
						sb.Append("'"c)
						pos += 2
						Continue Do
					End If
					pos += 1
					Return sb.ToString()
				End If
				sb.Append(s(pos))
				pos += 1
			Loop
		End Function

		Private Function ReadDate() As Object
			Dim close = s.IndexOf("#"c, pos + 1)
			If close < 0 Then Fail("unclosed #")
			Dim text = s.Substring(pos + 1, close - pos - 1).Trim()
			pos = close + 1
			Dim span As TimeSpan
			If text.Contains(":") AndAlso Not text.Contains("-") AndAlso TimeSpan.TryParse(text, CultureInfo.InvariantCulture, span) Then Return span
			Return DateTime.Parse(text, CultureInfo.InvariantCulture)
		End Function

		Private Function ReadNumber() As Object
			Dim start = pos
			While pos < s.Length AndAlso (Char.IsDigit(s(pos)) OrElse s(pos) = "."c)
				pos += 1
			End While
			If pos < s.Length AndAlso (s(pos) = "e"c OrElse s(pos) = "E"c) AndAlso pos + 1 < s.Length AndAlso (Char.IsDigit(s(pos + 1)) OrElse s(pos + 1) = "-"c OrElse s(pos + 1) = "+"c) Then
				pos += 2
				While pos < s.Length AndAlso Char.IsDigit(s(pos))
					pos += 1
				End While
			End If
			Dim text = s.Substring(start, pos - start)
			Dim inv = CultureInfo.InvariantCulture
			Dim suffix = If(pos < s.Length AndAlso Char.IsLetter(s(pos)), Char.ToLowerInvariant(s(pos)), " "c)
			If suffix <> " "c Then pos += 1
			Select Case suffix
				Case "m"c : Return Decimal.Parse(text, NumberStyles.Float, inv)
				Case "f"c : Return Single.Parse(text, NumberStyles.Float, inv)
				Case "d"c : Return Double.Parse(text, NumberStyles.Float, inv)
				Case "l"c : Return Long.Parse(text, inv)
				Case " "c
				Case Else : Fail("unknown number suffix")
			End Select
			If text.Contains(".") OrElse text.ToLowerInvariant().Contains("e") Then Return Double.Parse(text, NumberStyles.Float, inv)
			Dim i As Integer
			If Integer.TryParse(text, NumberStyles.None, inv, i) Then Return i
			Return Long.Parse(text, inv)
		End Function
	End Class

	''' <summary>
	''' In this stub the exception holds only a message, with the error's character position written
	''' into its text; the DevExpress exception also gives the line and column of the error as
	''' properties.
	''' </summary>
	Public Class CriteriaParserException
		Inherits Exception
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
	End Class
End Namespace

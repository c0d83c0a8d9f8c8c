' Stand-in for DevExpress.Data.Filtering (not served here): the criteria operator classes, their
' operators and their text form (ToString gives text that CriteriaOperator.Parse reads back).
Imports System.Globalization
Imports System.Text

Namespace DevExpress.Data.Filtering
	Public Enum BinaryOperatorType
		Equal
		NotEqual
		Greater
		Less
		LessOrEqual
		GreaterOrEqual
		[Like]
		BitwiseAnd
		BitwiseOr
		BitwiseXor
		Divide
		Modulo
		Multiply
		Plus
		Minus
	End Enum

	Public Enum UnaryOperatorType
		BitwiseNot
		Plus
		Minus
		[Not]
		IsNull
	End Enum

	Public Enum GroupOperatorType
		[And]
		[Or]
	End Enum

	Public Enum Aggregate
		Exists
		Count
		Max
		Min
		Avg
		Sum
		[Single]
	End Enum

	Public Enum FindPanelParserKind
		[Default]
		[And]
		[Or]
		Exact
		Mixed
	End Enum

	''' <summary>
	''' This enum has fewer members than XPO's FunctionOperatorType, which also has
	''' CustomNonDeterministic right after Custom and many more functions. So only None and Custom
	''' keep the library's numeric values, and any other member converted to or from Integer will
	''' not match the real enum.
	''' </summary>
	Public Enum FunctionOperatorType
		None
		Custom
		Iif
		IsNull
		IsNullOrEmpty
		Trim
		Len
		Substring
		Upper
		Lower
		Concat
		Contains
		StartsWith
		EndsWith
		ToStr
		ToInt
		ToLong
		ToDouble
		ToDecimal
		Abs
		Round
		Max
		Min
		GetDate
		GetYear
		GetMonth
		GetDay
		GetHour
		GetMinute
		GetDayOfWeek
		AddDays
		AddMonths
		AddYears
		AddHours
		AddMinutes
		DateDiffDay
		DateDiffMonth
		DateDiffYear
		Now
		Today
		UtcNow
		LocalDateTimeNow
		LocalDateTimeToday
		LocalDateTimeTomorrow
		LocalDateTimeYesterday
		LocalDateTimeThisWeek
		LocalDateTimeNextWeek
		LocalDateTimeLastWeek
		LocalDateTimeThisMonth
		LocalDateTimeNextMonth
		LocalDateTimeLastMonth
		LocalDateTimeThisYear
		LocalDateTimeNextYear
		LocalDateTimeLastYear
		IsOutlookIntervalToday
		IsOutlookIntervalYesterday
		IsOutlookIntervalTomorrow
		IsThisWeek
		IsThisMonth
		IsThisYear
	End Enum

	Public MustInherit Class CriteriaOperator
		' Text precedence: 1 Or, 2 And, 3 Not, 4 comparisons, 5 bitwise, 6 + -, 7 * / %, 8 unary, 9 primary.
		Friend Overridable ReadOnly Property Precedence As Integer
			Get
				Return 9
			End Get
		End Property

		Friend Shared Function Wrap(op As CriteriaOperator, minPrecedence As Integer) As String
			If op Is Nothing Then Return "Null"
			Dim s = op.ToString()
			Return If(op.Precedence < minPrecedence, "(" & s & ")", s)
		End Function

		Friend Shared Function ToOperand(value As Object) As CriteriaOperator
			Dim op = TryCast(value, CriteriaOperator)
			Return If(op, New OperandValue(value))
		End Function

		Public Shared Function Parse(criteria As String, ParamArray parameters As Object()) As CriteriaOperator
			Return New CriteriaParser(criteria, parameters).ParseAll()
		End Function

		Public Shared Function [And](ParamArray operands As CriteriaOperator()) As CriteriaOperator
			Return GroupOperator.Combine(GroupOperatorType.And, operands)
		End Function
		Public Shared Function [And](operands As IEnumerable(Of CriteriaOperator)) As CriteriaOperator
			Return GroupOperator.Combine(GroupOperatorType.And, operands)
		End Function
		Public Shared Function [Or](ParamArray operands As CriteriaOperator()) As CriteriaOperator
			Return GroupOperator.Combine(GroupOperatorType.Or, operands)
		End Function
		Public Shared Function [Or](operands As IEnumerable(Of CriteriaOperator)) As CriteriaOperator
			Return GroupOperator.Combine(GroupOperatorType.Or, operands)
		End Function
		Public Shared Function [Not](operand As CriteriaOperator) As CriteriaOperator
			Return If(operand Is Nothing, Nothing, New NotOperator(operand))
		End Function
		Public Function [Not]() As CriteriaOperator
			Return New NotOperator(Me)
		End Function

		Public Overrides Function Equals(obj As Object) As Boolean
			Return TypeOf obj Is CriteriaOperator AndAlso obj.GetType() Is Me.GetType() AndAlso obj.ToString() = ToString()
		End Function
		Public Overrides Function GetHashCode() As Integer
			Return ToString().GetHashCode()
		End Function

		Public Shared Widening Operator CType(value As String) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Integer) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Long) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Short) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Byte) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Boolean) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Double) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Single) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Decimal) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As DateTime) As CriteriaOperator
			Return New OperandValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Guid) As CriteriaOperator
			Return New OperandValue(value)
		End Operator

		Public Shared Operator =(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Equal)
		End Operator
		Public Shared Operator <>(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.NotEqual)
		End Operator
		Public Shared Operator >(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Greater)
		End Operator
		Public Shared Operator <(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Less)
		End Operator
		Public Shared Operator >=(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.GreaterOrEqual)
		End Operator
		Public Shared Operator <=(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.LessOrEqual)
		End Operator
		' Object overloads serve values typed Object (no late-bound operators under Mono).
		Public Shared Operator =(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.Equal)
		End Operator
		Public Shared Operator <>(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.NotEqual)
		End Operator
		Public Shared Operator >(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.Greater)
		End Operator
		Public Shared Operator <(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.Less)
		End Operator
		Public Shared Operator >=(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.GreaterOrEqual)
		End Operator
		Public Shared Operator <=(left As CriteriaOperator, right As Object) As BinaryOperator
			Return New BinaryOperator(left, ToOperand(right), BinaryOperatorType.LessOrEqual)
		End Operator
		Public Shared Operator +(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Plus)
		End Operator
		Public Shared Operator -(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Minus)
		End Operator
		Public Shared Operator *(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Multiply)
		End Operator
		Public Shared Operator /(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Divide)
		End Operator
		Public Shared Operator Mod(left As CriteriaOperator, right As CriteriaOperator) As BinaryOperator
			Return New BinaryOperator(left, right, BinaryOperatorType.Modulo)
		End Operator
		Public Shared Operator -(operand As CriteriaOperator) As UnaryOperator
			Return New UnaryOperator(UnaryOperatorType.Minus, operand)
		End Operator
		Public Shared Operator And(left As CriteriaOperator, right As CriteriaOperator) As CriteriaOperator
			Return [And](left, right)
		End Operator
		Public Shared Operator Or(left As CriteriaOperator, right As CriteriaOperator) As CriteriaOperator
			Return [Or](left, right)
		End Operator
		Public Shared Operator Not(operand As CriteriaOperator) As CriteriaOperator
			Return [Not](operand)
		End Operator
	End Class

	Public Class OperandValue
		Inherits CriteriaOperator
		Public Property Value As Object
		Public Sub New()
		End Sub
		Public Sub New(value As Object)
			Me.Value = value
		End Sub
		Public Overrides Function ToString() As String
			Return FormatValue(Value)
		End Function
		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Return If(TypeOf Value Is String OrElse Value Is Nothing, 9, If(FormatValue(Value).StartsWith("-"), 8, 9))
			End Get
		End Property

		Friend Shared Function FormatValue(v As Object) As String
			If v Is Nothing OrElse TypeOf v Is DBNull Then Return "Null"
			v = Helpers.ExpressionEvaluator.Normalize(Helpers.ExpressionEvaluator.KeyOrSelf(v))
			If v Is Nothing Then Return "Null"
			Dim inv = CultureInfo.InvariantCulture
			Select Case True
				Case TypeOf v Is String
					Return "'" & CStr(v).Replace("'", "''") & "'"
				Case TypeOf v Is Boolean
					Return If(CBool(v), "True", "False")
				Case TypeOf v Is DateTime
					Dim d = CDate(v)
					Return "#" & d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", If(d.Millisecond = 0 AndAlso d.Ticks Mod TimeSpan.TicksPerSecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fffffff")), inv) & "#"
				Case TypeOf v Is Guid
					Return "{" & v.ToString() & "}"
				Case TypeOf v Is Decimal
					Return CDec(v).ToString(inv) & "m"
				Case TypeOf v Is Double, TypeOf v Is Single
					Dim s = CDbl(v).ToString("R", inv)
					If s.IndexOfAny(".EN".ToCharArray()) < 0 Then s &= ".0"
					Return If(TypeOf v Is Single, s & "f", s)
				Case TypeOf v Is Long
					Return CLng(v).ToString(inv) & "L"
				Case TypeOf v Is Integer
					Return CInt(v).ToString(inv)
				Case TypeOf v Is TimeSpan
					Return "#" & CType(v, TimeSpan).ToString("c", inv) & "#"
				Case Else
					Return "'" & v.ToString().Replace("'", "''") & "'"
			End Select
		End Function
	End Class

	Public Class ConstantValue
		Inherits OperandValue
		Public Sub New()
		End Sub
		Public Sub New(value As Object)
			MyBase.New(value)
		End Sub
	End Class

	Public Class OperandProperty
		Inherits CriteriaOperator
		Public Property PropertyName As String
		Public Sub New()
		End Sub
		Public Sub New(propertyName As String)
			Me.PropertyName = propertyName
		End Sub
		Public Overrides Function ToString() As String
			Return "[" & PropertyName & "]"
		End Function

		' Helpers the files call on the typed Fields paths.
		Public Function [In](ParamArray values As CriteriaOperator()) As InOperator
			Return New InOperator(Me, values)
		End Function
		Public Function [In](values As IEnumerable) As InOperator
			Return New InOperator(Me, values)
		End Function
		Public Function [Is](propertyName As String) As Boolean
			Return String.Equals(Me.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase)
		End Function
		Public Function Contains(text As String) As FunctionOperator
			Return New FunctionOperator(FunctionOperatorType.Contains, Me, New OperandValue(text))
		End Function
		''' <summary>On a collection: exists an element fitting the condition; with a value: text contains it.</summary>
		Public Function Contains(condition As CriteriaOperator) As CriteriaOperator
			If TypeOf condition Is OperandValue Then Return New FunctionOperator(FunctionOperatorType.Contains, Me, condition)
			Return New ContainsOperator(Me, condition)
		End Function
		Public Function ContainsText(text As String) As FunctionOperator
			Return Contains(text)
		End Function
		Public Function [Like](pattern As String) As BinaryOperator
			Return New BinaryOperator(Me, New OperandValue(pattern), BinaryOperatorType.Like)
		End Function
		Public Function LessEqualThan(value As Object) As BinaryOperator
			Return New BinaryOperator(Me, ToOperand(value), BinaryOperatorType.LessOrEqual)
		End Function
		Public Function IsNull() As UnaryOperator
			Return New UnaryOperator(UnaryOperatorType.IsNull, Me)
		End Function
		Public Function IsNotNull() As CriteriaOperator
			Return New NotOperator(IsNull())
		End Function
		Public Function ToSortProperty(direction As DevExpress.Xpo.DB.SortingDirection) As DevExpress.Xpo.SortProperty
			Return New DevExpress.Xpo.SortProperty(Me, direction)
		End Function
	End Class

	Public Class BinaryOperator
		Inherits CriteriaOperator
		Public Property LeftOperand As CriteriaOperator
		Public Property RightOperand As CriteriaOperator
		Public Property OperatorType As BinaryOperatorType
		Public Sub New()
		End Sub
		Public Sub New(leftOperand As CriteriaOperator, rightOperand As Object, type As BinaryOperatorType)
			Me.LeftOperand = leftOperand
			Me.RightOperand = ToOperand(rightOperand)
			Me.OperatorType = type
		End Sub
		Public Sub New(propertyName As String, value As Object, type As BinaryOperatorType)
			Me.New(New OperandProperty(propertyName), value, type)
		End Sub
		Public Sub New(propertyName As String, value As Object)
			Me.New(New OperandProperty(propertyName), value, BinaryOperatorType.Equal)
		End Sub
		Private Shared ReadOnly Symbols As String() = {"=", "<>", ">", "<", "<=", ">=", "Like", "&", "|", "^", "/", "%", "*", "+", "-"}
		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Select Case OperatorType
					Case BinaryOperatorType.BitwiseAnd, BinaryOperatorType.BitwiseOr, BinaryOperatorType.BitwiseXor : Return 5
					Case BinaryOperatorType.Plus, BinaryOperatorType.Minus : Return 6
					Case BinaryOperatorType.Multiply, BinaryOperatorType.Divide, BinaryOperatorType.Modulo : Return 7
					Case Else : Return 4
				End Select
			End Get
		End Property
		Public Overrides Function ToString() As String
			Dim p = Precedence
			Return Wrap(LeftOperand, If(p = 4, 5, p)) & " " & Symbols(OperatorType) & " " & Wrap(RightOperand, p + 1)
		End Function
	End Class

	Public Class UnaryOperator
		Inherits CriteriaOperator
		Public Property Operand As CriteriaOperator
		Public Property OperatorType As UnaryOperatorType
		Public Sub New()
		End Sub
		Public Sub New(operatorType As UnaryOperatorType, operand As CriteriaOperator)
			Me.OperatorType = operatorType
			Me.Operand = operand
		End Sub
		Public Sub New(operatorType As UnaryOperatorType, propertyName As String)
			Me.New(operatorType, New OperandProperty(propertyName))
		End Sub
		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Select Case OperatorType
					Case UnaryOperatorType.Not : Return 3
					Case UnaryOperatorType.IsNull : Return 4
					Case Else : Return 8
				End Select
			End Get
		End Property
		Public Overrides Function ToString() As String
			Select Case OperatorType
				Case UnaryOperatorType.Not : Return "Not " & Wrap(Operand, 3)
				Case UnaryOperatorType.IsNull : Return Wrap(Operand, 5) & " Is Null"
				Case UnaryOperatorType.Minus : Return "-" & Wrap(Operand, 9)
				Case UnaryOperatorType.Plus : Return "+" & Wrap(Operand, 9)
				Case Else : Return "~" & Wrap(Operand, 9)
			End Select
		End Function
	End Class

	Public Class NotOperator
		Inherits UnaryOperator
		Public Sub New()
			OperatorType = UnaryOperatorType.Not
		End Sub
		Public Sub New(operand As CriteriaOperator)
			MyBase.New(UnaryOperatorType.Not, operand)
		End Sub
	End Class

	Public Class NullOperator
		Inherits UnaryOperator
		Public Sub New()
			OperatorType = UnaryOperatorType.IsNull
		End Sub
		Public Sub New(operand As CriteriaOperator)
			MyBase.New(UnaryOperatorType.IsNull, operand)
		End Sub
		Public Sub New(propertyName As String)
			MyBase.New(UnaryOperatorType.IsNull, propertyName)
		End Sub
	End Class

	Public Class GroupOperator
		Inherits CriteriaOperator
		Public Property OperatorType As GroupOperatorType
		Public ReadOnly Property Operands As New List(Of CriteriaOperator)
		Public Sub New()
		End Sub
		Public Sub New(ParamArray operands As CriteriaOperator())
			Me.New(GroupOperatorType.And, operands)
		End Sub
		Public Sub New(type As GroupOperatorType, ParamArray operands As CriteriaOperator())
			Me.New(type, CType(operands, IEnumerable(Of CriteriaOperator)))
		End Sub
		Public Sub New(type As GroupOperatorType, operands As IEnumerable(Of CriteriaOperator))
			OperatorType = type
			If operands IsNot Nothing Then Me.Operands.AddRange(operands.Where(Function(o) o IsNot Nothing))
		End Sub

		''' <summary>Joins the operands, skipping Nothing; one operand comes back as it is, none gives Nothing.</summary>
		Public Shared Function Combine(type As GroupOperatorType, operands As IEnumerable(Of CriteriaOperator)) As CriteriaOperator
			Dim list = If(operands, {}).Where(Function(o) o IsNot Nothing).ToList()
			If list.Count = 0 Then Return Nothing
			If list.Count = 1 Then Return list(0)
			Return New GroupOperator(type, list)
		End Function
		Public Shared Function Combine(type As GroupOperatorType, ParamArray operands As CriteriaOperator()) As CriteriaOperator
			Return Combine(type, CType(operands, IEnumerable(Of CriteriaOperator)))
		End Function

		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Return If(Operands.Count < 2, If(Operands.Count = 1, Operands(0).Precedence, 9), If(OperatorType = GroupOperatorType.And, 2, 1))
			End Get
		End Property
		Public Overrides Function ToString() As String
			If Operands.Count = 0 Then Return "True"
			Dim p = If(OperatorType = GroupOperatorType.And, 3, 2)
			Return String.Join(If(OperatorType = GroupOperatorType.And, " And ", " Or "), Operands.Select(Function(o) Wrap(o, p)))
		End Function
	End Class

	Public Class InOperator
		Inherits CriteriaOperator
		Public Property LeftOperand As CriteriaOperator
		Public ReadOnly Property Operands As New List(Of CriteriaOperator)
		Public Sub New()
		End Sub
		Public Sub New(leftOperand As CriteriaOperator, ParamArray operands As CriteriaOperator())
			Me.LeftOperand = leftOperand
			If operands IsNot Nothing Then Me.Operands.AddRange(operands)
		End Sub
		Public Sub New(leftOperand As CriteriaOperator, values As IEnumerable)
			Me.LeftOperand = leftOperand
			If values IsNot Nothing Then
				For Each v In values
					Operands.Add(ToOperand(v))
				Next
			End If
		End Sub
		Public Sub New(propertyName As String, values As IEnumerable)
			Me.New(New OperandProperty(propertyName), values)
		End Sub
		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Return 4
			End Get
		End Property
		Public Overrides Function ToString() As String
			Return Wrap(LeftOperand, 5) & " In (" & String.Join(", ", Operands.Select(Function(o) Wrap(o, 1))) & ")"
		End Function
	End Class

	Public Class BetweenOperator
		Inherits CriteriaOperator
		Public Property TestExpression As CriteriaOperator
		Public Property BeginExpression As CriteriaOperator
		Public Property EndExpression As CriteriaOperator
		Public Sub New()
		End Sub
		Public Sub New(testExpression As CriteriaOperator, beginExpression As CriteriaOperator, endExpression As CriteriaOperator)
			Me.TestExpression = testExpression
			Me.BeginExpression = beginExpression
			Me.EndExpression = endExpression
		End Sub
		Public Sub New(testPropertyName As String, beginExpression As CriteriaOperator, endExpression As CriteriaOperator)
			Me.New(New OperandProperty(testPropertyName), beginExpression, endExpression)
		End Sub
		Friend Overrides ReadOnly Property Precedence As Integer
			Get
				Return 4
			End Get
		End Property
		Public Overrides Function ToString() As String
			Return Wrap(TestExpression, 5) & " Between(" & Wrap(BeginExpression, 1) & ", " & Wrap(EndExpression, 1) & ")"
		End Function
	End Class

	Public Class FunctionOperator
		Inherits CriteriaOperator
		Public Property OperatorType As FunctionOperatorType
		Public ReadOnly Property Operands As New List(Of CriteriaOperator)
		Public Sub New()
		End Sub
		Public Sub New(type As FunctionOperatorType, ParamArray operands As CriteriaOperator())
			Me.New(type, CType(operands, IEnumerable(Of CriteriaOperator)))
		End Sub
		Public Sub New(type As FunctionOperatorType, operands As IEnumerable(Of CriteriaOperator))
			OperatorType = type
			If operands IsNot Nothing Then Me.Operands.AddRange(operands)
		End Sub
		''' <summary>A function the stand-in does not know: its name is the first operand.</summary>
		Public Sub New(customFunctionName As String, ParamArray operands As CriteriaOperator())
			OperatorType = FunctionOperatorType.Custom
			Me.Operands.Add(New OperandValue(customFunctionName))
			If operands IsNot Nothing Then Me.Operands.AddRange(operands)
		End Sub
		Public Overrides Function ToString() As String
			Dim args = Operands
			Dim name = OperatorType.ToString()
			If OperatorType = FunctionOperatorType.Custom AndAlso args.Count > 0 Then
				name = CStr(CType(args(0), OperandValue).Value)
				args = args.Skip(1).ToList()
			End If
			Return name & "(" & String.Join(", ", args.Select(Function(o) Wrap(o, 1))) & ")"
		End Function
	End Class

	Public Class AggregateOperand
		Inherits CriteriaOperator
		Public Property CollectionProperty As OperandProperty
		Public Property AggregatedExpression As CriteriaOperator
		Public Property AggregateType As Aggregate
		Public Property Condition As CriteriaOperator
		Public Sub New()
		End Sub
		Public Sub New(collectionProperty As CriteriaOperator, aggregatedExpression As CriteriaOperator, aggregateType As Aggregate, condition As CriteriaOperator)
			Me.CollectionProperty = CType(collectionProperty, OperandProperty)
			Me.AggregatedExpression = aggregatedExpression
			Me.AggregateType = aggregateType
			Me.Condition = condition
		End Sub
		Public Sub New(collectionProperty As String, aggregatedExpression As CriteriaOperator, aggregateType As Aggregate, condition As CriteriaOperator)
			Me.New(If(String.IsNullOrEmpty(collectionProperty), Nothing, New OperandProperty(collectionProperty)), aggregatedExpression, aggregateType, condition)
		End Sub
		Public Sub New(collectionProperty As String, aggregateType As Aggregate)
			Me.New(collectionProperty, Nothing, aggregateType, Nothing)
		End Sub
		Public ReadOnly Property IsTopLevel As Boolean
			Get
				Return CollectionProperty Is Nothing
			End Get
		End Property
		Friend Overridable ReadOnly Property SourceText As String
			Get
				Return If(CollectionProperty Is Nothing, "", CollectionProperty.ToString())
			End Get
		End Property
		Public Overrides Function ToString() As String
			Dim cond = If(Condition Is Nothing, "", "[" & Condition.ToString() & "]")
			If AggregateType = Aggregate.Exists AndAlso cond <> "" AndAlso SourceText <> "" Then Return SourceText & cond
			Dim callText = AggregateType.ToString() & "(" & If(AggregatedExpression Is Nothing, "", AggregatedExpression.ToString()) & ")"
			If SourceText = "" Then Return callText
			Return SourceText & cond & "." & callText
		End Function
	End Class

	Public Class ContainsOperator
		Inherits AggregateOperand
		Public Sub New()
			AggregateType = Aggregate.Exists
		End Sub
		Public Sub New(collectionProperty As CriteriaOperator, condition As CriteriaOperator)
			MyBase.New(collectionProperty, Nothing, Aggregate.Exists, condition)
		End Sub
		Public Sub New(collectionProperty As String, condition As CriteriaOperator)
			MyBase.New(collectionProperty, Nothing, Aggregate.Exists, condition)
		End Sub
	End Class

	''' <summary>An aggregate over all objects of a class named by JoinTypeName ("^" reaches the outer object).</summary>
	Public Class JoinOperand
		Inherits AggregateOperand
		Public Property JoinTypeName As String
		Public Sub New()
		End Sub
		Public Sub New(joinTypeName As String, condition As CriteriaOperator)
			Me.New(joinTypeName, condition, Aggregate.Exists, Nothing)
		End Sub
		Public Sub New(joinTypeName As String, condition As CriteriaOperator, type As Aggregate, aggregatedExpression As CriteriaOperator)
			Me.JoinTypeName = joinTypeName
			Me.Condition = condition
			Me.AggregateType = type
			Me.AggregatedExpression = aggregatedExpression
		End Sub
		Friend Overrides ReadOnly Property SourceText As String
			Get
				Return "[<" & JoinTypeName & ">]"
			End Get
		End Property
		Public Overrides Function ToString() As String
			If AggregateType = Aggregate.Exists AndAlso Condition Is Nothing Then Return SourceText & "[]"
			Return MyBase.ToString()
		End Function
	End Class
End Namespace

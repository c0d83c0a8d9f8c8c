' Stand-in for DevExpress.Data.Filtering.Helpers (not served here): ExpressionEvaluator, the
' in-memory evaluation of criteria against objects, persistent objects, view records and data rows.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports DevExpress.Xpo

Namespace DevExpress.Data.Filtering.Helpers
	''' <summary>Evaluates a criteria (or expression) against one object at a time.</summary>
	Public Class ExpressionEvaluator
		Private ReadOnly fProperties As PropertyDescriptorCollection
		Private ReadOnly fCriteria As CriteriaOperator

		''' <summary>properties (may be Nothing) name the top-level members, e.g. a grid's item properties.</summary>
		Public Sub New(properties As PropertyDescriptorCollection, criteria As CriteriaOperator)
			fProperties = properties
			fCriteria = criteria
		End Sub

		Public Function Evaluate(theObject As Object) As Object
			Return Eval(fCriteria, New EvalContext With {.Current = theObject, .Properties = fProperties})
		End Function

		Public Function Fit(theObject As Object) As Boolean
			Return fCriteria Is Nothing OrElse IsTrue(Evaluate(theObject))
		End Function

#Region "Engine"
		Friend Class EvalContext
			Public Current As Object
			Public Parent As EvalContext
			Public Group As IList
			Public Properties As PropertyDescriptorCollection
			Public Session As Session
		End Class

		Friend Shared Function Fits(criteria As CriteriaOperator, obj As Object) As Boolean
			Return criteria Is Nothing OrElse IsTrue(Eval(criteria, New EvalContext With {.Current = obj}))
		End Function

		''' <summary>Evaluates over a group of objects: top-level aggregates run over the group, other operands on its first object.</summary>
		Friend Shared Function EvaluateGroup(expression As CriteriaOperator, group As IList, session As Session) As Object
			Return Eval(expression, New EvalContext With {.Current = If(group.Count > 0, group(0), Nothing), .Group = group, .Session = session})
		End Function

		Friend Shared Function Eval(op As CriteriaOperator, ctx As EvalContext) As Object
			If op Is Nothing Then Return Nothing
			Select Case True
				Case TypeOf op Is OperandValue
					Return Normalize(CType(op, OperandValue).Value)
				Case TypeOf op Is OperandProperty
					Return ReadProperty(CType(op, OperandProperty).PropertyName, ctx)
				Case TypeOf op Is BinaryOperator
					Dim b = CType(op, BinaryOperator)
					Return EvalBinary(b.OperatorType, Eval(b.LeftOperand, ctx), Eval(b.RightOperand, ctx))
				Case TypeOf op Is UnaryOperator
					Dim u = CType(op, UnaryOperator)
					Dim v = Eval(u.Operand, ctx)
					Select Case u.OperatorType
						Case UnaryOperatorType.Not : Return Not IsTrue(v)
						' XPO stores an unset date (DateTime.MinValue) as NULL, so it is null here too.
						Case UnaryOperatorType.IsNull : Return v Is Nothing OrElse (TypeOf v Is DateTime AndAlso CDate(v) = DateTime.MinValue)
						Case UnaryOperatorType.Minus : Return If(v Is Nothing, Nothing, Negate(v))
						Case UnaryOperatorType.BitwiseNot : Return If(v Is Nothing, Nothing, CObj(Not Convert.ToInt64(v)))
						Case Else : Return v
					End Select
				Case TypeOf op Is GroupOperator
					Dim g = CType(op, GroupOperator)
					If g.OperatorType = GroupOperatorType.And Then Return g.Operands.All(Function(o) IsTrue(Eval(o, ctx)))
					Return g.Operands.Any(Function(o) IsTrue(Eval(o, ctx)))
				Case TypeOf op Is InOperator
					Dim i = CType(op, InOperator)
					Dim v = Eval(i.LeftOperand, ctx)
					Return i.Operands.Any(Function(o) ValuesEqual(v, Eval(o, ctx)))
				Case TypeOf op Is BetweenOperator
					Dim bw = CType(op, BetweenOperator)
					Dim v = Eval(bw.TestExpression, ctx)
					Dim lo = Eval(bw.BeginExpression, ctx), hi = Eval(bw.EndExpression, ctx)
					Return v IsNot Nothing AndAlso lo IsNot Nothing AndAlso hi IsNot Nothing AndAlso CompareValues(v, lo) >= 0 AndAlso CompareValues(v, hi) <= 0
				Case TypeOf op Is FunctionOperator
					Return EvalFunction(CType(op, FunctionOperator), ctx)
				Case TypeOf op Is AggregateOperand
					Return EvalAggregate(CType(op, AggregateOperand), ctx)
			End Select
			Throw New NotSupportedException("Criteria operator " & op.GetType().Name & " can't be evaluated.")
		End Function

		Private Shared Function ReadProperty(path As String, ctx As EvalContext) As Object
			While path.StartsWith("^.")
				If ctx.Parent Is Nothing Then Throw New InvalidOperationException("'^' has no outer object in " & path)
				ctx = ctx.Parent
				path = path.Substring(2)
			End While
			If path = "^" Then Return If(ctx.Parent?.Current, Nothing)
			If ctx.Properties IsNot Nothing Then
				Dim pd = ctx.Properties.Find(path, True)
				If pd IsNot Nothing Then Return Normalize(pd.GetValue(ctx.Current))
			End If
			Return ReadPath(ctx.Current, path)
		End Function

		''' <summary>Reads a dotted member path ("Client.Dealer.Code") from an object; Nothing along the way gives Nothing.</summary>
		Friend Shared Function ReadPath(obj As Object, path As String) As Object
			Return Normalize(ReadRaw(obj, path))
		End Function

		Friend Shared Function ReadRaw(obj As Object, path As String) As Object
			If obj Is Nothing OrElse String.IsNullOrEmpty(path) OrElse path = "This" Then Return obj
			Dim value As Object = Nothing
			If TryReadMember(obj, path, value) Then Return If(TypeOf value Is DBNull, Nothing, value)
			Dim dot = path.IndexOf("."c)
			If dot < 0 Then Throw New InvalidOperationException("Property '" & path & "' not found on " & obj.GetType().Name & ".")
			Return ReadRaw(ReadRaw(obj, path.Substring(0, dot)), path.Substring(dot + 1))
		End Function

		Private Shared Function TryReadMember(obj As Object, name As String, ByRef value As Object) As Boolean
			Dim pb = TryCast(obj, PersistentBase)
			If pb IsNot Nothing Then
				Dim m = pb.ClassInfo.FindMember(name)
				If m IsNot Nothing Then
					value = m.GetValue(obj)
					Return True
				End If
			End If
			Dim rec = TryCast(obj, ViewRecord)
			If rec IsNot Nothing Then Return rec.TryGetValue(name, value)
			Dim drv = TryCast(obj, DataRowView)
			Dim row = If(drv IsNot Nothing, drv.Row, TryCast(obj, DataRow))
			If row IsNot Nothing Then
				If Not row.Table.Columns.Contains(name) Then Return False
				value = row(name)
				Return True
			End If
			Dim pd = TypeDescriptor.GetProperties(obj).Find(name, True)
			If pd Is Nothing Then Return False
			value = pd.GetValue(obj)
			Return True
		End Function

		Private Shared Function EvalAggregate(a As AggregateOperand, ctx As EvalContext) As Object
			Dim source As IEnumerable
			Dim join = TryCast(a, JoinOperand)
			If join IsNot Nothing Then
				Dim session = FindSession(ctx)
				If session Is Nothing Then Throw New InvalidOperationException("A join needs persistent objects: " & a.ToString())
				source = session.GetObjects(session.GetClassInfoByName(join.JoinTypeName), Nothing, Nothing, 0, False, False)
			ElseIf a.CollectionProperty Is Nothing Then
				Dim g = ctx
				While g IsNot Nothing AndAlso g.Group Is Nothing
					g = g.Parent
				End While
				source = If(g IsNot Nothing, g.Group, New Object() {ctx.Current})
			Else
				source = TryCast(ReadProperty(a.CollectionProperty.PropertyName, ctx), IEnumerable)
				If source Is Nothing Then source = New Object() {}
			End If
			Dim values As New List(Of Object)
			Dim count = 0
			For Each item In source
				Dim inner = New EvalContext With {.Current = item, .Parent = ctx}
				If a.Condition IsNot Nothing AndAlso Not IsTrue(Eval(a.Condition, inner)) Then Continue For
				count += 1
				If a.AggregateType = Aggregate.Exists Then Return True
				If a.AggregatedExpression IsNot Nothing Then
					Dim v = Eval(a.AggregatedExpression, inner)
					If v IsNot Nothing Then values.Add(v)
				End If
			Next
			Select Case a.AggregateType
				Case Aggregate.Exists : Return False
				Case Aggregate.Count : Return count
				Case Aggregate.Single : Return If(values.Count = 1, values(0), Nothing)
			End Select
			If values.Count = 0 Then Return Nothing
			Select Case a.AggregateType
				Case Aggregate.Max : Return values.Aggregate(Function(x, y) If(CompareValues(y, x) > 0, y, x))
				Case Aggregate.Min : Return values.Aggregate(Function(x, y) If(CompareValues(y, x) < 0, y, x))
				Case Aggregate.Sum : Return values.Aggregate(Function(x, y) EvalBinary(BinaryOperatorType.Plus, x, y))
				Case Else
					Dim total = values.Aggregate(Function(x, y) EvalBinary(BinaryOperatorType.Plus, x, y))
					If TypeOf total Is Decimal Then Return CDec(total) / values.Count
					Return Convert.ToDouble(total) / values.Count
			End Select
		End Function

		Private Shared Function FindSession(ctx As EvalContext) As Session
			While ctx IsNot Nothing
				If ctx.Session IsNot Nothing Then Return ctx.Session
				Dim pb = TryCast(ctx.Current, PersistentBase)
				If pb IsNot Nothing Then Return pb.Session
				ctx = ctx.Parent
			End While
			Return Nothing
		End Function

		Private Shared Function EvalFunction(f As FunctionOperator, ctx As EvalContext) As Object
			Dim ops = f.Operands
			If f.OperatorType = FunctionOperatorType.Iif Then
				For i = 0 To ops.Count - 2 Step 2
					If IsTrue(Eval(ops(i), ctx)) Then Return Eval(ops(i + 1), ctx)
				Next
				Return If(ops.Count Mod 2 = 1, Eval(ops(ops.Count - 1), ctx), Nothing)
			End If
			' Any custom function throws here, whatever its name. The public evaluator instead
			' resolves custom functions that were registered with
			' CriteriaOperator.RegisterCustomFunction.
			If f.OperatorType = FunctionOperatorType.Custom Then Throw New NotSupportedException("Unknown criteria function: " & f.ToString())
			Dim a = ops.Select(Function(o) Eval(o, ctx)).ToArray()
			Dim arg = Function(i As Integer) If(i < a.Length, a(i), Nothing)
			Dim text = Function(i As Integer) If(arg(i) Is Nothing, Nothing, Convert.ToString(arg(i), CultureInfo.InvariantCulture))
			Dim day = Function(i As Integer) CDate(ToDate(arg(i)))
			Dim today = DateTime.Today
			Dim weekStart = today.AddDays(-CInt(today.DayOfWeek))
			Dim monthStart = New DateTime(today.Year, today.Month, 1)
			Dim yearStart = New DateTime(today.Year, 1, 1)
			Dim cmp = StringComparison.CurrentCultureIgnoreCase
			Select Case f.OperatorType
				Case FunctionOperatorType.IsNull
					If a.Length > 1 Then Return If(arg(0), arg(1))
					Return arg(0) Is Nothing
				Case FunctionOperatorType.IsNullOrEmpty : Return String.IsNullOrEmpty(text(0))
				Case FunctionOperatorType.Trim : Return text(0)?.Trim()
				Case FunctionOperatorType.Len : Return If(text(0) Is Nothing, Nothing, CObj(text(0).Length))
				Case FunctionOperatorType.Substring
					If text(0) Is Nothing Then Return Nothing
					Dim start = Math.Min(CInt(arg(1)), text(0).Length)
					Return If(a.Length > 2, text(0).Substring(start, Math.Min(CInt(arg(2)), text(0).Length - start)), text(0).Substring(start))
				Case FunctionOperatorType.Upper : Return text(0)?.ToUpper()
				Case FunctionOperatorType.Lower : Return text(0)?.ToLower()
				Case FunctionOperatorType.Concat : Return String.Concat(a.Select(Function(v) Convert.ToString(v, CultureInfo.InvariantCulture)))
				Case FunctionOperatorType.Contains : Return text(0) IsNot Nothing AndAlso text(1) IsNot Nothing AndAlso text(0).IndexOf(text(1), cmp) >= 0
				Case FunctionOperatorType.StartsWith : Return text(0) IsNot Nothing AndAlso text(1) IsNot Nothing AndAlso text(0).StartsWith(text(1), cmp)
				Case FunctionOperatorType.EndsWith : Return text(0) IsNot Nothing AndAlso text(1) IsNot Nothing AndAlso text(0).EndsWith(text(1), cmp)
				Case FunctionOperatorType.ToStr : Return text(0)
				Case FunctionOperatorType.ToInt : Return If(arg(0) Is Nothing, Nothing, CObj(Convert.ToInt32(arg(0))))
				Case FunctionOperatorType.ToLong : Return If(arg(0) Is Nothing, Nothing, CObj(Convert.ToInt64(arg(0))))
				Case FunctionOperatorType.ToDouble : Return If(arg(0) Is Nothing, Nothing, CObj(Convert.ToDouble(arg(0))))
				Case FunctionOperatorType.ToDecimal : Return If(arg(0) Is Nothing, Nothing, CObj(Convert.ToDecimal(arg(0))))
				Case FunctionOperatorType.Abs : Return If(arg(0) Is Nothing, Nothing, If(CompareValues(arg(0), 0) < 0, Negate(arg(0)), arg(0)))
				Case FunctionOperatorType.Round : Return If(arg(0) Is Nothing, Nothing, CObj(Math.Round(Convert.ToDecimal(arg(0)), If(a.Length > 1, CInt(arg(1)), 0))))
				Case FunctionOperatorType.Max : Return If(arg(0) Is Nothing OrElse (arg(1) IsNot Nothing AndAlso CompareValues(arg(1), arg(0)) > 0), arg(1), arg(0))
				Case FunctionOperatorType.Min : Return If(arg(0) Is Nothing OrElse (arg(1) IsNot Nothing AndAlso CompareValues(arg(1), arg(0)) < 0), arg(1), arg(0))
			End Select
			Select Case f.OperatorType
				Case FunctionOperatorType.Now, FunctionOperatorType.LocalDateTimeNow : Return DateTime.Now
				Case FunctionOperatorType.UtcNow : Return DateTime.UtcNow
				Case FunctionOperatorType.Today, FunctionOperatorType.LocalDateTimeToday : Return today
				Case FunctionOperatorType.LocalDateTimeTomorrow : Return today.AddDays(1)
				Case FunctionOperatorType.LocalDateTimeYesterday : Return today.AddDays(-1)
				Case FunctionOperatorType.LocalDateTimeThisWeek : Return weekStart
				Case FunctionOperatorType.LocalDateTimeNextWeek : Return weekStart.AddDays(7)
				Case FunctionOperatorType.LocalDateTimeLastWeek : Return weekStart.AddDays(-7)
				Case FunctionOperatorType.LocalDateTimeThisMonth : Return monthStart
				Case FunctionOperatorType.LocalDateTimeNextMonth : Return monthStart.AddMonths(1)
				Case FunctionOperatorType.LocalDateTimeLastMonth : Return monthStart.AddMonths(-1)
				Case FunctionOperatorType.LocalDateTimeThisYear : Return yearStart
				Case FunctionOperatorType.LocalDateTimeNextYear : Return yearStart.AddYears(1)
				Case FunctionOperatorType.LocalDateTimeLastYear : Return yearStart.AddYears(-1)
			End Select
			If arg(0) Is Nothing Then Return If(f.OperatorType.ToString().StartsWith("Is"), CObj(False), Nothing)
			Select Case f.OperatorType
				Case FunctionOperatorType.GetDate : Return day(0).Date
				Case FunctionOperatorType.GetYear : Return day(0).Year
				Case FunctionOperatorType.GetMonth : Return day(0).Month
				Case FunctionOperatorType.GetDay : Return day(0).Day
				Case FunctionOperatorType.GetHour : Return day(0).Hour
				Case FunctionOperatorType.GetMinute : Return day(0).Minute
				Case FunctionOperatorType.GetDayOfWeek : Return CInt(day(0).DayOfWeek)
				Case FunctionOperatorType.AddDays : Return day(0).AddDays(Convert.ToDouble(arg(1)))
				Case FunctionOperatorType.AddHours : Return day(0).AddHours(Convert.ToDouble(arg(1)))
				Case FunctionOperatorType.AddMinutes : Return day(0).AddMinutes(Convert.ToDouble(arg(1)))
				Case FunctionOperatorType.AddMonths : Return day(0).AddMonths(Convert.ToInt32(arg(1)))
				Case FunctionOperatorType.AddYears : Return day(0).AddYears(Convert.ToInt32(arg(1)))
				Case FunctionOperatorType.DateDiffDay : Return If(arg(1) Is Nothing, Nothing, CObj((day(1).Date - day(0).Date).Days))
				Case FunctionOperatorType.DateDiffMonth : Return If(arg(1) Is Nothing, Nothing, CObj((day(1).Year - day(0).Year) * 12 + day(1).Month - day(0).Month))
				Case FunctionOperatorType.DateDiffYear : Return If(arg(1) Is Nothing, Nothing, CObj(day(1).Year - day(0).Year))
				Case FunctionOperatorType.IsOutlookIntervalToday : Return day(0).Date = today
				Case FunctionOperatorType.IsOutlookIntervalYesterday : Return day(0).Date = today.AddDays(-1)
				Case FunctionOperatorType.IsOutlookIntervalTomorrow : Return day(0).Date = today.AddDays(1)
				Case FunctionOperatorType.IsThisWeek : Return day(0) >= weekStart AndAlso day(0) < weekStart.AddDays(7)
				Case FunctionOperatorType.IsThisMonth : Return day(0) >= monthStart AndAlso day(0) < monthStart.AddMonths(1)
				Case FunctionOperatorType.IsThisYear : Return day(0).Year = today.Year
			End Select
			' In this stub, function types not listed above throw here. That includes Replace,
			' CharIndex, Sqrt, Power, GetSecond and GetMillisecond, all of which the public
			' evaluator computes.
			Throw New NotSupportedException("Criteria function " & f.OperatorType.ToString() & " can't be evaluated.")
		End Function

		Private Shared ReadOnly LikeCache As New Dictionary(Of String, Regex)

		Friend Shared Function EvalBinary(type As BinaryOperatorType, l As Object, r As Object) As Object
			Select Case type
				Case BinaryOperatorType.Equal : Return ValuesEqual(l, r)
				Case BinaryOperatorType.NotEqual : Return Not ValuesEqual(l, r)
				Case BinaryOperatorType.Greater : Return l IsNot Nothing AndAlso r IsNot Nothing AndAlso CompareValues(l, r) > 0
				Case BinaryOperatorType.Less : Return l IsNot Nothing AndAlso r IsNot Nothing AndAlso CompareValues(l, r) < 0
				Case BinaryOperatorType.GreaterOrEqual : Return l IsNot Nothing AndAlso r IsNot Nothing AndAlso CompareValues(l, r) >= 0
				Case BinaryOperatorType.LessOrEqual : Return l IsNot Nothing AndAlso r IsNot Nothing AndAlso CompareValues(l, r) <= 0
				Case BinaryOperatorType.Like
					If l Is Nothing OrElse r Is Nothing Then Return False
					Dim pattern = Convert.ToString(r, CultureInfo.InvariantCulture)
					Dim re As Regex = Nothing
					SyncLock LikeCache
						If Not LikeCache.TryGetValue(pattern, re) Then
							re = New Regex("^" & Regex.Escape(pattern).Replace("%", ".*").Replace("_", ".") & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
							LikeCache(pattern) = re
						End If
					End SyncLock
					Return re.IsMatch(Convert.ToString(l, CultureInfo.InvariantCulture))
			End Select
			If l Is Nothing OrElse r Is Nothing Then Return Nothing
			If type = BinaryOperatorType.Plus AndAlso (TypeOf l Is String OrElse TypeOf r Is String) Then Return Convert.ToString(l, CultureInfo.InvariantCulture) & Convert.ToString(r, CultureInfo.InvariantCulture)
			If TypeOf l Is DateTime AndAlso TypeOf r Is DateTime AndAlso type = BinaryOperatorType.Minus Then Return CDate(l) - CDate(r)
			If TypeOf l Is DateTime AndAlso TypeOf r Is TimeSpan Then Return If(type = BinaryOperatorType.Minus, CDate(l) - CType(r, TimeSpan), CDate(l) + CType(r, TimeSpan))
			Select Case type
				Case BinaryOperatorType.BitwiseAnd : Return Convert.ToInt64(l) And Convert.ToInt64(r)
				Case BinaryOperatorType.BitwiseOr : Return Convert.ToInt64(l) Or Convert.ToInt64(r)
				Case BinaryOperatorType.BitwiseXor : Return Convert.ToInt64(l) Xor Convert.ToInt64(r)
			End Select
			If IsIntegral(l) AndAlso IsIntegral(r) AndAlso type <> BinaryOperatorType.Divide Then
				Dim x = Convert.ToInt64(l), y = Convert.ToInt64(r)
				Dim res As Long
				Select Case type
					Case BinaryOperatorType.Plus : res = x + y
					Case BinaryOperatorType.Minus : res = x - y
					Case BinaryOperatorType.Multiply : res = x * y
					Case Else : res = x Mod y
				End Select
				If TypeOf l Is Integer AndAlso TypeOf r Is Integer AndAlso res >= Integer.MinValue AndAlso res <= Integer.MaxValue Then Return CInt(res)
				Return res
			End If
			If TypeOf l Is Double OrElse TypeOf r Is Double OrElse TypeOf l Is Single OrElse TypeOf r Is Single Then
				Dim x = Convert.ToDouble(l), y = Convert.ToDouble(r)
				Select Case type
					Case BinaryOperatorType.Plus : Return x + y
					Case BinaryOperatorType.Minus : Return x - y
					Case BinaryOperatorType.Multiply : Return x * y
					Case BinaryOperatorType.Divide : Return x / y
					Case Else : Return x Mod y
				End Select
			End If
			Dim dx = Convert.ToDecimal(l), dy = Convert.ToDecimal(r)
			Select Case type
				Case BinaryOperatorType.Plus : Return dx + dy
				Case BinaryOperatorType.Minus : Return dx - dy
				Case BinaryOperatorType.Multiply : Return dx * dy
				Case BinaryOperatorType.Divide : Return dx / dy
				Case Else : Return dx Mod dy
			End Select
		End Function

		Friend Shared Function IsTrue(v As Object) As Boolean
			If v Is Nothing Then Return False
			If TypeOf v Is Boolean Then Return CBool(v)
			If IsNumber(v) Then Return Convert.ToDecimal(v) <> 0
			Return CBool(v)
		End Function

		Friend Shared Function IsIntegral(v As Object) As Boolean
			Return TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger
		End Function

		Friend Shared Function IsNumber(v As Object) As Boolean
			Return IsIntegral(v) OrElse TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is ULong
		End Function

		Friend Shared Function Negate(v As Object) As Object
			Select Case True
				Case TypeOf v Is Integer : Return -CInt(v)
				Case TypeOf v Is Long : Return -CLng(v)
				Case TypeOf v Is Double : Return -CDbl(v)
				Case TypeOf v Is Single : Return -CSng(v)
				Case TypeOf v Is TimeSpan : Return CType(v, TimeSpan).Negate()
				Case Else : Return -Convert.ToDecimal(v)
			End Select
		End Function

		''' <summary>Values as criteria see them: DBNull is Nothing, enums are numbers, Char is String.</summary>
		Friend Shared Function Normalize(v As Object) As Object
			If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
			If TypeOf v Is [Enum] Then Return Convert.ToInt32(v)
			If TypeOf v Is Char Then Return v.ToString()
			Return v
		End Function

		Friend Shared Function KeyOrSelf(v As Object) As Object
			Dim pb = TryCast(v, PersistentBase)
			Return If(pb Is Nothing, v, Normalize(pb.ClassInfo.KeyProperty.GetValue(pb)))
		End Function

		Private Shared Function ToDate(v As Object) As Object
			If TypeOf v Is String Then Return DateTime.Parse(CStr(v), CultureInfo.InvariantCulture)
			Return v
		End Function

		Friend Shared Function ValuesEqual(a As Object, b As Object) As Boolean
			a = Normalize(a)
			b = Normalize(b)
			If a Is Nothing OrElse b Is Nothing Then Return a Is Nothing AndAlso b Is Nothing
			If a Is b Then Return True
			If TypeOf a Is PersistentBase AndAlso TypeOf b Is PersistentBase Then
				Dim ka = KeyOrSelf(a)
				Return CType(a, PersistentBase).ClassInfo.TableOwner Is CType(b, PersistentBase).ClassInfo.TableOwner AndAlso Not Session.IsEmptyKey(ka) AndAlso ka.Equals(KeyOrSelf(b))
			End If
			Return CompareValues(a, b) = 0
		End Function

		''' <summary>Orders two values (Nothing first); numbers by value, text ignoring case, objects by key.</summary>
		Friend Shared Function CompareValues(a As Object, b As Object) As Integer
			a = Normalize(KeyOrSelf(Normalize(a)))
			b = Normalize(KeyOrSelf(Normalize(b)))
			If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, If(b Is Nothing, 0, -1), 1)
			If TypeOf a Is Boolean AndAlso IsNumber(b) Then a = If(CBool(a), 1, 0)
			If TypeOf b Is Boolean AndAlso IsNumber(a) Then b = If(CBool(b), 1, 0)
			If IsNumber(a) AndAlso TypeOf b Is String Then b = TryNumber(CStr(b))
			If IsNumber(b) AndAlso TypeOf a Is String Then a = TryNumber(CStr(a))
			If IsNumber(a) AndAlso IsNumber(b) Then
				If TypeOf a Is Double OrElse TypeOf b Is Double OrElse TypeOf a Is Single OrElse TypeOf b Is Single Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
				Return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b))
			End If
			If TypeOf a Is DateTime AndAlso TypeOf b Is String Then b = ToDate(b)
			If TypeOf b Is DateTime AndAlso TypeOf a Is String Then a = ToDate(a)
			If TypeOf a Is Guid AndAlso TypeOf b Is String Then b = Guid.Parse(CStr(b))
			If TypeOf b Is Guid AndAlso TypeOf a Is String Then a = Guid.Parse(CStr(a))
			If TypeOf a Is String OrElse TypeOf b Is String Then
				Return String.Compare(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture), StringComparison.CurrentCultureIgnoreCase)
			End If
			If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
			Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
		End Function

		Private Shared Function TryNumber(text As String) As Object
			Dim d As Decimal
			If Decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
			Return text
		End Function
#End Region
	End Class
End Namespace

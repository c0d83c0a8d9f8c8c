' Stand-in for DevExpress.Xpo.Metadata (not served here): class and member metadata read by reflection
' from the persistent classes and their attributes.
Imports System.ComponentModel
Imports System.Reflection

Namespace DevExpress.Xpo.Metadata
	Public Class XPClassInfo
		Private Shared ReadOnly Cache As New Dictionary(Of Type, XPClassInfo)
		Private Shared ReadOnly XpoBases As Type() = {GetType(PersistentBase), GetType(XPBaseObject), GetType(XPCustomObject), GetType(XPLiteObject)}
		Private ReadOnly fMembers As New List(Of XPMemberInfo)
		Private fByName As Dictionary(Of String, XPMemberInfo)
		Private fDescendants As List(Of XPClassInfo)
		Private fObjectTypeMember As XPMemberInfo
		Private fPersistentProperties As List(Of XPMemberInfo)
		Private fObjectProperties As List(Of XPMemberInfo)
		Private fCollectionProperties As List(Of XPMemberInfo)

		Public ReadOnly Property ClassType As Type

		Private Sub New(t As Type)
			ClassType = t
		End Sub

		Public Shared Function [Get](t As Type) As XPClassInfo
			If t Is Nothing Then Return Nothing
			SyncLock Cache
				Dim ci As XPClassInfo = Nothing
				If Cache.TryGetValue(t, ci) Then Return ci
				ci = New XPClassInfo(t)
				Cache(t) = ci
				ci.Build()
				Return ci
			End SyncLock
		End Function

		Friend Shared Function IsPersistentType(t As Type) As Boolean
			Return t IsNot Nothing AndAlso GetType(PersistentBase).IsAssignableFrom(t) AndAlso Not XpoBases.Contains(t)
		End Function

		Private Sub Build()
			Dim props As New Dictionary(Of String, PropertyInfo)(StringComparer.OrdinalIgnoreCase)
			' Only public instance properties become members here. XPO also maps the public fields
			' of persistent classes.
			For Each p In ClassType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
				If p.GetIndexParameters().Length > 0 OrElse XpoBases.Contains(p.DeclaringType) OrElse p.DeclaringType Is GetType(Object) Then Continue For
				Dim known As PropertyInfo = Nothing
				If props.TryGetValue(p.Name, known) AndAlso Not p.DeclaringType.IsSubclassOf(known.DeclaringType) Then Continue For
				props(p.Name) = p
			Next
			For Each p In props.Values
				fMembers.Add(New XPMemberInfo(Me, p))
			Next
			fByName = fMembers.ToDictionary(Function(m) m.Name, StringComparer.OrdinalIgnoreCase)
			KeyProperty = fMembers.FirstOrDefault(Function(m) m.IsKey)
			If KeyProperty Is Nothing AndAlso BaseClass IsNot Nothing Then KeyProperty = BaseClass.KeyProperty
		End Sub

		Public ReadOnly Property FullName As String
			Get
				Return ClassType.FullName
			End Get
		End Property

		''' <summary>True for classes stored in a table (persistent and not marked NonPersistent).</summary>
		Public ReadOnly Property IsPersistent As Boolean
			Get
				Return IsPersistentType(ClassType) AndAlso Not ClassType.IsDefined(GetType(NonPersistentAttribute), False)
			End Get
		End Property

		Public ReadOnly Property BaseClass As XPClassInfo
			Get
				Return If(IsPersistentType(ClassType.BaseType), [Get](ClassType.BaseType), Nothing)
			End Get
		End Property

		''' <summary>The topmost persistent class of the hierarchy: it owns the table.</summary>
		Friend ReadOnly Property TableOwner As XPClassInfo
			Get
				' In this stub, every persistent subclass shares the table of the topmost
				' persistent class. By default, XPO gives each class of a hierarchy its own table
				' (MapInheritance OwnTable) and stores subclasses in the parent's table only when
				' MapInheritance ParentTable is set.
				Dim b = BaseClass
				Return If(b IsNot Nothing AndAlso b.IsPersistent, b.TableOwner, Me)
			End Get
		End Property

		Public ReadOnly Property TableName As String
			Get
				Dim owner = TableOwner
				Dim attr = CType(owner.ClassType.GetCustomAttributes(GetType(PersistentAttribute), False).FirstOrDefault(), PersistentAttribute)
				Return If(String.IsNullOrEmpty(attr?.MapTo), owner.ClassType.Name, attr.MapTo)
			End Get
		End Property

		Public Property KeyProperty As XPMemberInfo

		Public ReadOnly Property Members As IList(Of XPMemberInfo)
			Get
				Return fMembers
			End Get
		End Property

		Public ReadOnly Property PersistentProperties As IList(Of XPMemberInfo)
			Get
				If fPersistentProperties Is Nothing Then fPersistentProperties = fMembers.Where(Function(m) m.IsPersistent).ToList()
				Return fPersistentProperties
			End Get
		End Property

		Public ReadOnly Property ObjectProperties As IList(Of XPMemberInfo)
			Get
				If fObjectProperties Is Nothing Then fObjectProperties = fMembers.Where(Function(m) m.IsPersistent AndAlso m.ReferenceType IsNot Nothing).ToList()
				Return fObjectProperties
			End Get
		End Property

		Public ReadOnly Property CollectionProperties As IList(Of XPMemberInfo)
			Get
				If fCollectionProperties Is Nothing Then fCollectionProperties = fMembers.Where(Function(m) m.IsAssociationList).ToList()
				Return fCollectionProperties
			End Get
		End Property

		''' <summary>The member of that name, or Nothing.</summary>
		Public Function FindMember(name As String) As XPMemberInfo
			If name Is Nothing Then Return Nothing
			Dim m As XPMemberInfo = Nothing
			If fByName.TryGetValue(name, m) Then Return m
			If String.Equals(name, "ObjectType", StringComparison.OrdinalIgnoreCase) AndAlso IsPersistent AndAlso TableOwner.IsPolymorphic Then
				If fObjectTypeMember Is Nothing Then fObjectTypeMember = New XPMemberInfo(Me, Nothing)
				Return fObjectTypeMember
			End If
			Return Nothing
		End Function

		''' <summary>
		''' A name with no member gives Nothing in this stub. In XPO, GetMember throws for such a
		''' name, and only FindMember returns null.
		''' </summary>
		Public Function GetMember(name As String) As XPMemberInfo
			Return FindMember(name)
		End Function

		Public Function GetPersistentMember(name As String) As XPMemberInfo
			Dim m = FindMember(name)
			Return If(m IsNot Nothing AndAlso m.IsPersistent, m, Nothing)
		End Function

		Public Function IsAssignableTo(other As XPClassInfo) As Boolean
			Return other IsNot Nothing AndAlso other.ClassType.IsAssignableFrom(ClassType)
		End Function

		''' <summary>Persistent subclasses stored in this class's table.</summary>
		Friend ReadOnly Property Descendants As List(Of XPClassInfo)
			Get
				If fDescendants Is Nothing Then
					Dim types As Type()
					Try
						types = ClassType.Assembly.GetTypes()
					Catch ex As ReflectionTypeLoadException
						types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
					End Try
					fDescendants = types.Where(Function(x) x.IsSubclassOf(ClassType) AndAlso IsPersistentType(x)).Select(Function(x) [Get](x)).Where(Function(c) c.IsPersistent).ToList()
				End If
				Return fDescendants
			End Get
		End Property

		Friend ReadOnly Property IsPolymorphic As Boolean
			Get
				Return TableOwner.Descendants.Count > 0
			End Get
		End Property

		''' <summary>The non-key columns of the table: persistent members of the hierarchy, once per column.</summary>
		Friend Function TableColumns() As List(Of XPMemberInfo)
			Dim owner = TableOwner
			Dim result As New List(Of XPMemberInfo)
			Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {owner.KeyProperty.MappingField}
			For Each ci In {owner}.Concat(owner.Descendants)
				For Each m In ci.PersistentProperties
					If seen.Add(m.MappingField) Then result.Add(m)
				Next
			Next
			Return result
		End Function

		Public Function CreateNewObject(session As Session) As Object
			Return Activator.CreateInstance(ClassType, session)
		End Function

		Public Overrides Function ToString() As String
			Return FullName
		End Function
	End Class

	Public Class XPMemberInfo
		Private ReadOnly fProp As PropertyInfo
		Private ReadOnly fAttributes As Object()
		Private fPersistent As Boolean?
		Private fAssociated As XPMemberInfo
		Private fAssociatedResolved As Boolean

		''' <summary>prop Nothing: the ObjectType service member of a polymorphic class.</summary>
		Friend Sub New(owner As XPClassInfo, prop As PropertyInfo)
			Me.Owner = owner
			fProp = prop
			fAttributes = If(prop Is Nothing, New Object() {}, prop.GetCustomAttributes(True))
		End Sub

		Public ReadOnly Property Owner As XPClassInfo

		Public ReadOnly Property Name As String
			Get
				Return If(fProp Is Nothing, "ObjectType", fProp.Name)
			End Get
		End Property

		Public ReadOnly Property MemberType As Type
			Get
				Return If(fProp Is Nothing, GetType(XPObjectType), fProp.PropertyType)
			End Get
		End Property

		Public Function FindAttributeInfo(attributeType As Type) As Attribute
			Return CType(fAttributes.FirstOrDefault(Function(a) attributeType.IsInstanceOfType(a)), Attribute)
		End Function

		Public Function HasAttribute(attributeType As Type) As Boolean
			Return FindAttributeInfo(attributeType) IsNot Nothing
		End Function

		Public ReadOnly Property DisplayName As String
			Get
				Return CType(FindAttributeInfo(GetType(DisplayNameAttribute)), DisplayNameAttribute)?.DisplayName
			End Get
		End Property

		Public ReadOnly Property MappingField As String
			Get
				Dim attr = CType(FindAttributeInfo(GetType(PersistentAttribute)), PersistentAttribute)
				Return If(String.IsNullOrEmpty(attr?.MapTo), Name, attr.MapTo)
			End Get
		End Property

		Public ReadOnly Property IsPublic As Boolean
			Get
				Return fProp Is Nothing OrElse (fProp.GetGetMethod() IsNot Nothing)
			End Get
		End Property

		Public ReadOnly Property IsReadOnly As Boolean
			Get
				Return fProp Is Nothing OrElse fProp.GetSetMethod() Is Nothing
			End Get
		End Property

		Friend ReadOnly Property CanWrite As Boolean
			Get
				Return fProp IsNot Nothing AndAlso fProp.CanWrite
			End Get
		End Property

		Public ReadOnly Property IsKey As Boolean
			Get
				Return HasAttribute(GetType(KeyAttribute))
			End Get
		End Property

		Public ReadOnly Property IsAutoGenerate As Boolean
			Get
				Dim k = CType(FindAttributeInfo(GetType(KeyAttribute)), KeyAttribute)
				Return k IsNot Nothing AndAlso k.AutoGenerate
			End Get
		End Property

		''' <summary>This stand-in has no PersistentAlias members.</summary>
		Public ReadOnly Property IsAliased As Boolean
			Get
				' This property always gives False, so a member marked with
				' PersistentAliasAttribute is handled like a plain member, whereas XPO reports
				' True for such members.
				Return False
			End Get
		End Property

		Public ReadOnly Property IsCollection As Boolean
			Get
				Return fProp IsNot Nothing AndAlso GetType(XPBaseCollection).IsAssignableFrom(fProp.PropertyType)
			End Get
		End Property

		Public ReadOnly Property IsAssociation As Boolean
			Get
				Return HasAttribute(GetType(AssociationAttribute))
			End Get
		End Property

		Public ReadOnly Property IsAssociationList As Boolean
			Get
				Return IsCollection AndAlso IsAssociation
			End Get
		End Property

		Public ReadOnly Property IsAggregated As Boolean
			Get
				Return HasAttribute(GetType(AggregatedAttribute))
			End Get
		End Property

		Friend ReadOnly Property AssociationName As String
			Get
				Return CType(FindAttributeInfo(GetType(AssociationAttribute)), AssociationAttribute)?.Name
			End Get
		End Property

		''' <summary>Stored in the table: a public settable property (or marked Persistent) of a storable type.</summary>
		Public ReadOnly Property IsPersistent As Boolean
			Get
				If Not fPersistent.HasValue Then
					fPersistent = fProp IsNot Nothing AndAlso Not IsCollection AndAlso Not HasAttribute(GetType(NonPersistentAttribute)) AndAlso
						(fProp.GetSetMethod() IsNot Nothing OrElse HasAttribute(GetType(PersistentAttribute))) AndAlso IsStorable(MemberType)
				End If
				Return fPersistent.Value
			End Get
		End Property

		Private Shared Function IsStorable(t As Type) As Boolean
			t = If(Nullable.GetUnderlyingType(t), t)
			If t.IsEnum OrElse XPClassInfo.IsPersistentType(t) OrElse t Is GetType(Byte()) OrElse t Is GetType(Guid) OrElse t Is GetType(TimeSpan) Then Return True
			Return Type.GetTypeCode(t) <> TypeCode.Object AndAlso Type.GetTypeCode(t) <> TypeCode.DBNull AndAlso Type.GetTypeCode(t) <> TypeCode.Empty
		End Function

		Public ReadOnly Property ReferenceType As XPClassInfo
			Get
				Return If(fProp IsNot Nothing AndAlso XPClassInfo.IsPersistentType(MemberType), XPClassInfo.Get(MemberType), Nothing)
			End Get
		End Property

		''' <summary>The element class of a collection member.</summary>
		Public ReadOnly Property CollectionElementType As XPClassInfo
			Get
				If Not IsCollection Then Return Nothing
				Dim t = fProp.PropertyType
				While t IsNot Nothing AndAlso Not (t.IsGenericType AndAlso t.GetGenericTypeDefinition() Is GetType(XPCollection(Of )))
					t = t.BaseType
				End While
				If t IsNot Nothing Then Return XPClassInfo.Get(t.GetGenericArguments()(0))
				Return XPClassInfo.Get(CType(FindAttributeInfo(GetType(AssociationAttribute)), AssociationAttribute)?.ElementType)
			End Get
		End Property

		''' <summary>The member on the other side of the association (reference or collection).</summary>
		Public Function GetAssociatedMember() As XPMemberInfo
			If fAssociatedResolved Then Return fAssociated
			Dim other = If(IsCollection, CollectionElementType, ReferenceType)
			If other IsNot Nothing AndAlso AssociationName IsNot Nothing Then
				fAssociated = other.Members.FirstOrDefault(Function(m) m IsNot Me AndAlso m.AssociationName = AssociationName)
			End If
			If fAssociated Is Nothing AndAlso IsCollection AndAlso other IsNot Nothing Then
				Dim refs = other.Members.Where(Function(m) m.IsPersistent AndAlso m.ReferenceType IsNot Nothing AndAlso Owner.IsAssignableTo(m.ReferenceType)).ToList()
				If refs.Count = 1 Then fAssociated = refs(0)
			End If
			fAssociatedResolved = True
			Return fAssociated
		End Function

		Public ReadOnly Property IsManyToMany As Boolean
			Get
				Return IsCollection AndAlso GetAssociatedMember() IsNot Nothing AndAlso GetAssociatedMember().IsCollection
			End Get
		End Property

		''' <summary>Column of the many-to-many table that holds the key of this collection's owner.</summary>
		Friend ReadOnly Property LinkColumn As String
			Get
				Dim other = GetAssociatedMember()
				Return If(String.Equals(Name, other.Name, StringComparison.OrdinalIgnoreCase), Name & Owner.ClassType.Name, Name)
			End Get
		End Property

		Public Function GetValue(theObject As Object) As Object
			If fProp Is Nothing Then
				Dim pb = CType(theObject, PersistentBase)
				Return LayerState.For(pb.Session.DataLayer).GetObjectType(theObject.GetType())
			End If
			Return fProp.GetValue(theObject, Nothing)
		End Function

		''' <summary>Sets the member, converting the value to the member's type.</summary>
		Public Sub SetValue(theObject As Object, value As Object)
			If Not CanWrite Then Throw New InvalidOperationException("Member " & Name & " is read-only.")
			fProp.SetValue(theObject, Session.ConvertValue(value, MemberType), Nothing)
		End Sub

		Public Overrides Function ToString() As String
			Return Name
		End Function
	End Class
End Namespace

Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerGroupMembership. Each row links one Dealer to one DealerGroup,
	''' so a dealer can belong to many groups and a group can hold many dealers.
	''' </summary>
	<Persistent("tblDealerGroupMembership")>
	Public Class DealerGroupMembership
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' This is the reference end of association "Dealer-DealerGroups". Setting it adds this row
		''' to that dealer's matching collection.
		''' </summary>
		Private fDealer As Dealer
		<Association("Dealer-DealerGroups")>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		''' <summary>
		''' This is the reference end of association "DealerGroup-DealerLinks". Setting it adds this
		''' row to DealerGroup.DealerLinks, where ToDealerGroupInfo will find it.
		''' </summary>
		Private fDealerGroup As DealerGroup
		<Association("DealerGroup-DealerLinks")>
		Public Property DealerGroup As DealerGroup
			Get
				Return fDealerGroup
			End Get
			Set(value As DealerGroup)
				SetPropertyValue(NameOf(DealerGroup), fDealerGroup, value)
			End Set
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns nested FieldsClass objects for both ends, so criteria can filter memberships
			''' by dealer or group properties.
			''' </summary>
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property DealerGroup As DealerGroup.FieldsClass
				Get
					Return New DealerGroup.FieldsClass(GetNestedName(NameOf(DealerGroup)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
		''' </summary>
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace

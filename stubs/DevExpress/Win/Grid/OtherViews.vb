' Stand-in for DevExpress XtraGrid banded and layout (card) views (not served here): banded views show
' their columns as a GridView does; LayoutView shows one card per
' row with its fields where the template card places them.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid.Views.BandedGrid
	Public Class BandedGridColumn
		Inherits GridColumn
		Public Property OwnerBand As GridBand
	End Class

	Public Class GridBand
		Inherits System.ComponentModel.Component
		Public Sub New()
			Columns = New GridBandColumnCollection(Me)
		End Sub
		Public Property Caption As String = ""
		Public Property Name As String = ""
		Public Property VisibleIndex As Integer
		Public Property Width As Integer
		Public Property Visible As Boolean = True
		Public Property Tag As Object
		Public ReadOnly Property Columns As GridBandColumnCollection
		Public ReadOnly Property AppearanceHeader As New AppearanceObject()
	End Class

	Public Class GridBandColumnCollection
		Inherits List(Of BandedGridColumn)
		Private ReadOnly fBand As GridBand
		Friend Sub New(band As GridBand)
			fBand = band
		End Sub
		Public Overloads Sub Add(column As BandedGridColumn)
			MyBase.Add(column)
			column.OwnerBand = fBand
		End Sub
		Public Overloads Sub AddRange(columns As IEnumerable(Of BandedGridColumn))
			For Each c In columns
				Add(c)
			Next
		End Sub
	End Class

	Public Class BandedGridView
		Inherits GridView
		Public Sub New()
		End Sub
		Public Sub New(grid As GridControl)
			MyBase.New(grid)
		End Sub
		''' <summary>
		''' The bands are kept in a plain list and the columns are presented as in a GridView, with
		''' no band headers, whereas DevExpress draws each band's header above its columns.
		''' </summary>
		Public ReadOnly Property Bands As New List(Of GridBand)
		Friend Overrides Function CreateColumn() As GridColumn
			Return New BandedGridColumn()
		End Function
	End Class

	''' <summary>
	''' This class adds nothing to BandedGridView here, while DevExpress's AdvBandedGridView can lay
	''' a band's columns out over several rows.
	''' </summary>
	Public Class AdvBandedGridView
		Inherits BandedGridView
		Public Sub New()
		End Sub
		Public Sub New(grid As GridControl)
			MyBase.New(grid)
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Layout
	Public Enum FocusRectStyle
		[Default]
		None
		CardFocus
	End Enum
	Public Enum LayoutCardArrangeRule
		ShowWholeCards
		AllowPartialCards
	End Enum
	Public Enum LayoutViewMode
		SingleRecord
		Row
		Column
		MultiRow
		MultiColumn
		Carousel
	End Enum

	Public Class LayoutViewOptionsView
		Inherits ColumnViewOptionsView
		Public Property AllowHotTrackFields As Boolean = True
		Public Property CardArrangeRule As LayoutCardArrangeRule
		Public Property FocusRectStyle As FocusRectStyle
		Public Property ShowCardCaption As Boolean = True
		Public Property ShowCardExpandButton As Boolean = True
		Public Property ShowHeaderPanel As Boolean = True
		Public Property ViewMode As LayoutViewMode = LayoutViewMode.MultiRow
	End Class

	Public Class LayoutViewOptionsCustomization
		Public Property AllowFilter As Boolean = True
		Public Property AllowSort As Boolean = True
		Public Property ShowSaveLoadLayoutButtons As Boolean = True
	End Class

	Public Class LayoutViewField
		Inherits DevExpress.XtraLayout.LayoutControlItem
		Public Property EditorPreferredWidth As Integer
		' The field starts a new row of the card (flow layout).
		Public Property StartNewLine As Boolean
	End Class

	Public Class LayoutViewCard
		Inherits DevExpress.XtraLayout.LayoutControlGroup
	End Class

	Public Class LayoutViewHitInfo
		Public Property View As BaseView
		Public Property HitCard As LayoutViewCardInfo
		Public Property RowHandle As Integer = GridControl.InvalidRowHandle
		Public ReadOnly Property InCard As Boolean
			Get
				Return HitCard IsNot Nothing
			End Get
		End Property
	End Class

	Public Class LayoutViewCardInfo
		Public Property RowHandle As Integer
	End Class

	Public Class LayoutView
		Inherits ColumnView
		Public Sub New()
		End Sub
		Public Sub New(grid As GridControl)
			Me.GridControl = grid
		End Sub
		Public ReadOnly Property OptionsView As New LayoutViewOptionsView()
		Public ReadOnly Property OptionsCustomization As New LayoutViewOptionsCustomization()
		Public Property TemplateCard As LayoutViewCard
		Public Property CardMinSize As Size
		Public Property CardHorzInterval As Integer = 2
		Public Property CardVertInterval As Integer = 2

		Friend Overrides Function CreateColumn() As GridColumn
			Return New LayoutViewColumn()
		End Function

		Friend Overrides Function CreatePresenter() As Control
			Return New Internal.CardPresenter(Me)
		End Function

		''' <summary>
		''' Only the card under the point is found, whereas DevExpress's hit info also tells the
		''' field, column and other card areas that were hit.
		''' </summary>
		Public Function CalcHitInfo(pt As Point) As LayoutViewHitInfo
			Dim r As New LayoutViewHitInfo With {.View = Me}
			Dim p = TryCast(If(GridControl Is Nothing, Nothing, GridControl.PresenterOf(Me)), Internal.CardPresenter)
			If p IsNot Nothing Then
				Dim h = p.RowAt(p.PointToClient(GridControl.PointToScreen(pt)))
				If h <> GridControl.InvalidRowHandle Then
					r.RowHandle = h
					r.HitCard = New LayoutViewCardInfo With {.RowHandle = h}
				End If
			End If
			Return r
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
	Public Class LayoutViewColumn
		Inherits GridColumn
		Public Property LayoutViewField As Views.Layout.LayoutViewField
	End Class
End Namespace

' Stand-in for DevExpress XtraGrid GridControl (not served here): hosts the presenter of its MainView
' (a DataGridView for grid views, cards for layout views), a detail area for master/detail rows,
' a footer with column summaries and a new-row link.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
	Public Class GridLevelNode
		Public Sub New()
		End Sub
		Public Sub New(owner As GridLevelTree, relationName As String, template As BaseView)
			Me.RelationName = relationName
			Me.LevelTemplate = template
			If owner IsNot Nothing Then owner.Nodes.Add(Me)
		End Sub
		Public Property RelationName As String = ""
		Public Property LevelTemplate As BaseView
		Public ReadOnly Property Nodes As New GridLevelNodeCollection()
	End Class

	Public Class GridLevelTree
		Inherits GridLevelNode
	End Class

	Public Class GridLevelNodeCollection
		Inherits List(Of GridLevelNode)
	End Class

	Public Class NavigatorButton
		Public Property Visible As Boolean = True
		Public Property Enabled As Boolean = True
		Public Property Hint As String = ""
	End Class

	Public Class NavigatorButtons
		Public ReadOnly Property Append As New NavigatorButton()
		Public ReadOnly Property Remove As New NavigatorButton()
		Public ReadOnly Property Edit As New NavigatorButton()
		Public ReadOnly Property EndEdit As New NavigatorButton()
		Public ReadOnly Property CancelEdit As New NavigatorButton()
	End Class

	Public Class ControlNavigator
		Public ReadOnly Property Buttons As New NavigatorButtons()
		Public Property Margin As Padding
		Public Property TextStringFormat As String = ""
	End Class

	Namespace Extensions
		' The drag source a DragDropBehavior attaches to a grid view.
		Public Class ColumnViewDragDropSource
		End Class
	End Namespace

	Public Class GridControl
		Inherits UserControl
		Implements ISupportInitialize

		Public Const InvalidRowHandle As Integer = Integer.MinValue
		Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
		Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2

		Private fDataSource As Object
		Private fMainView As BaseView
		Private fPresenter As Control
		Private fDetailView As BaseView
		Private fDetailPresenter As Control
		''' <summary>
		''' Detail rows show in this panel docked under the master rows, unlike DevExpress, which
		''' shows them inside the grid beneath the expanded master row.
		''' </summary>
		Private ReadOnly fDetailPanel As New Panel With {.Dock = DockStyle.Bottom, .Height = 160, .Visible = False}
		Private ReadOnly fDetailTabs As New TabStrip()
		''' <summary>
		''' All column summaries go into this one right-aligned label, joined by spaces, unlike
		''' DevExpress, whose footer shows each summary under its own column.
		''' </summary>
		Private ReadOnly fFooter As New Label With {.Dock = DockStyle.Bottom, .Height = 20, .Visible = False, .TextAlign = ContentAlignment.MiddleRight, .BorderStyle = BorderStyle.FixedSingle}
		''' <summary>
		''' The new item row here is only this link, which calls AddNewRow, unlike DevExpress, where
		''' it is an editable row inside the grid itself.
		''' </summary>
		Private ReadOnly fNewRow As New LinkLabel With {.Dock = DockStyle.Top, .Height = 20, .Visible = False, .TextAlign = ContentAlignment.MiddleLeft}
		Private fInit As Integer
		Private fRefreshPending As Boolean

		Public Sub New()
			fDetailPanel.Controls.Add(fDetailTabs)
			Controls.Add(fDetailPanel)
			Controls.Add(fFooter)
			Controls.Add(fNewRow)
			AddHandler fNewRow.LinkClicked, Sub(s, e) If TypeOf fMainView Is ColumnView Then DirectCast(fMainView, ColumnView).AddNewRow()
			AddHandler fDetailTabs.SelectedIndexChanged, Sub(s, e) ShowDetail()
		End Sub

		Public ReadOnly Property ViewCollection As New List(Of BaseView)
		Public ReadOnly Property LevelTree As New GridLevelTree()
		Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
		Public Property ExternalRepository As Object
		Public Property MenuManager As Object
		''' <summary>
		''' This is only stored and no navigator is shown, unlike DevExpress, where True shows the
		''' embedded navigator at the grid's bottom.
		''' </summary>
		Public Property UseEmbeddedNavigator As Boolean
		Public ReadOnly Property EmbeddedNavigator As New ControlNavigator()
		Public Property ShowOnlyPredefinedDetails As Boolean
		Public Property DataMember As String = ""

		Public Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				fDataSource = value
				For Each v In AllViews().OfType(Of ColumnView)()
					If v.fChildSource Is Nothing Then v.ResetData()
				Next
				ViewChanged(fMainView)
				RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Event DataSourceChanged As EventHandler

		Public Property MainView As BaseView
			Get
				Return fMainView
			End Get
			Set(value As BaseView)
				If value Is fMainView Then Return
				fMainView = value
				If value IsNot Nothing Then
					value.GridControl = Me
					If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
				End If
				If fPresenter IsNot Nothing Then
					Controls.Remove(fPresenter)
					fPresenter.Dispose()
					fPresenter = Nothing
				End If
				If TypeOf value Is ColumnView Then DirectCast(value, ColumnView).ResetData()
				ViewChanged(value)
			End Set
		End Property

		Public ReadOnly Property DefaultView As BaseView
			Get
				Return fMainView
			End Get
		End Property

		Public ReadOnly Property FocusedView As BaseView
			Get
				If fDetailPresenter IsNot Nothing AndAlso fDetailPresenter.ContainsFocus Then Return fDetailView
				Return fMainView
			End Get
		End Property

		Public ReadOnly Property Views As List(Of BaseView)
			Get
				Return AllViews()
			End Get
		End Property

		Private Function AllViews() As List(Of BaseView)
			Dim l As New List(Of BaseView)(ViewCollection)
			If fMainView IsNot Nothing AndAlso Not l.Contains(fMainView) Then l.Add(fMainView)
			Return l
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			For Each v In ViewCollection
				If v.GridControl Is Nothing Then v.GridControl = Me
			Next
			If fInit = 0 Then ViewChanged(fMainView)
		End Sub

		Public Sub BeginUpdate()
			fInit += 1
		End Sub

		Public Sub EndUpdate()
			EndInit()
		End Sub

		Public Sub ForceInitialize()
			EnsurePresenter()
		End Sub

		Public Sub RefreshDataSource()
			For Each v In AllViews().OfType(Of ColumnView)()
				v.RefreshData()
			Next
		End Sub

		Public Sub ExportToXlsx(path As String)
			Internal.GridExport.ToXlsx(TryCast(fMainView, ColumnView), path)
		End Sub

		Public Sub ExportToXlsx(stream As IO.Stream)
			Internal.GridExport.ToXlsx(TryCast(fMainView, ColumnView), stream)
		End Sub

		Friend Function PresenterOf(view As BaseView) As Control
			If view Is fMainView Then Return fPresenter
			If view Is fDetailView Then Return fDetailPresenter
			Return Nothing
		End Function

		' A view's rows, columns or options changed: refresh what shows it (once, when idle).
		Friend Sub ViewChanged(view As BaseView)
			If view Is Nothing OrElse (view IsNot fMainView AndAlso view IsNot fDetailView) Then Return
			If fInit > 0 OrElse fRefreshPending Then Return
			If Not IsHandleCreated Then Return
			fRefreshPending = True
			BeginInvoke(New MethodInvoker(AddressOf RefreshIfPending))
		End Sub

		' The refresh asked for is done at the latest before the rows are painted: a repaint can come first (as a
		' message box closes, after which a row is deleted) and would show rows the view no longer has.
		Friend Sub RefreshIfPending()
			If fRefreshPending Then RefreshNow()
		End Sub

		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			RefreshNow()
		End Sub

		Private Sub EnsurePresenter()
			If fPresenter Is Nothing AndAlso fMainView IsNot Nothing Then
				' The view is shown by a child control it creates and docks here, rather than
				' painted by the grid control itself as in DevExpress.
				fPresenter = fMainView.CreatePresenter()
				fPresenter.Dock = DockStyle.Fill
				Controls.Add(fPresenter)
				fPresenter.BringToFront()
			End If
		End Sub

		Private Sub RefreshNow()
			fRefreshPending = False
			If IsDisposed Then Return
			EnsurePresenter()
			Dim p = TryCast(fPresenter, Internal.IViewPresenter)
			If p IsNot Nothing Then p.RefreshView()
			Dim gv = TryCast(fMainView, GridView)
			fNewRow.Visible = gv IsNot Nothing AndAlso gv.OptionsView.NewItemRowPosition <> NewItemRowPosition.None AndAlso gv.OptionsBehavior.Editable AndAlso gv.OptionsBehavior.AllowAddRows <> DevExpress.Utils.DefaultBoolean.False AndAlso If(Internal.ListData.BindingListOf(DataSource, DataMember)?.AllowNew, True)
			If gv IsNot Nothing Then
				fNewRow.Text = gv.NewItemRowText
				fNewRow.Dock = If(gv.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom, DockStyle.Bottom, DockStyle.Top)
			End If
			Dim sums = If(gv Is Nothing, "", String.Join("   ", gv.VisibleColumnsOrdered.Where(Function(c) c.Summary.Count > 0).Select(Function(c) c.GetCaption() & ": " & gv.GetColumnSummaryText(c))))
			fFooter.Visible = gv IsNot Nothing AndAlso gv.OptionsView.ShowFooter AndAlso sums <> ""
			fFooter.Text = sums
			If fDetailPresenter IsNot Nothing Then DirectCast(fDetailPresenter, Internal.IViewPresenter).RefreshView()
		End Sub

		Friend Function CommitEdit() As Boolean
			For Each p In {fPresenter, fDetailPresenter}.OfType(Of Internal.GridViewPresenter)()
				If p.IsCurrentCellInEditMode AndAlso Not p.EndEdit() Then Return False
			Next
			Return True
		End Function

		Friend Sub BeginEdit()
			Dim p = TryCast(PresenterOf(FocusedView), Internal.GridViewPresenter)
			If p IsNot Nothing Then p.BeginEdit(True)
		End Sub

		Friend Sub OnFocusedRowChanged(view As ColumnView)
			Dim p = TryCast(PresenterOf(view), Internal.IViewPresenter)
			If p IsNot Nothing Then p.SyncFocus()
			If view Is fMainView Then UpdateDetail()
		End Sub

		Friend Sub OnSelectionChanged(view As ColumnView)
			Dim p = TryCast(PresenterOf(view), Internal.IViewPresenter)
			If p IsNot Nothing Then p.SyncFocus()
		End Sub

		' Master/detail: the focused master row's child lists show below the master rows.
		Private Sub UpdateDetail()
			Dim gv = TryCast(fMainView, GridView)
			Dim h = If(gv Is Nothing, InvalidRowHandle, gv.FocusedRowHandle)
			If gv Is Nothing OrElse gv.IsMasterRowEmpty(h) Then
				fDetailPanel.Visible = False
				Return
			End If
			fDetailTabs.Items = Enumerable.Range(0, gv.GetRelationCount(h)).Select(Function(i) gv.GetRelationDisplayName(h, i)).ToList()
			fDetailTabs.Visible = gv.OptionsDetail.ShowDetailTabs
			fDetailPanel.Visible = True
			ShowDetail()
		End Sub

		Private Sub ShowDetail()
			Dim gv = TryCast(fMainView, GridView)
			If gv Is Nothing Then Return
			Dim h = gv.FocusedRowHandle
			Dim rel = Math.Max(0, fDetailTabs.SelectedIndex)
			Dim template = gv.GetDetailTemplate(h, rel)
			If template Is Nothing Then template = New GridView()
			If template IsNot fDetailView Then
				If fDetailPresenter IsNot Nothing Then
					fDetailPanel.Controls.Remove(fDetailPresenter)
					fDetailPresenter.Dispose()
				End If
				fDetailView = template
				fDetailPresenter = template.CreatePresenter()
				fDetailPresenter.Dock = DockStyle.Fill
				fDetailPanel.Controls.Add(fDetailPresenter)
				fDetailPresenter.BringToFront()
			End If
			template.GridControl = Me
			template.ParentView = gv
			template.SourceRowHandle = h
			Dim cv = TryCast(template, ColumnView)
			If cv IsNot Nothing Then
				cv.fChildSource = If(gv.GetDetailList(h, rel), New ArrayList())
				cv.ResetData()
			End If
			DirectCast(fDetailPresenter, Internal.IViewPresenter).RefreshView()
		End Sub

		Friend Sub RaiseControlClick(e As EventArgs)
			OnClick(e)
		End Sub
		Friend Sub RaiseControlDoubleClick(e As EventArgs)
			OnDoubleClick(e)
		End Sub
		Friend Sub RaiseControlMouseDoubleClick(e As MouseEventArgs)
			OnMouseDoubleClick(e)
		End Sub
		Friend Sub RaiseControlMouseClick(e As MouseEventArgs)
			OnMouseClick(e)
		End Sub
		Friend Sub RaiseControlMouseDown(e As MouseEventArgs)
			OnMouseDown(e)
		End Sub
		Friend Sub RaiseControlMouseUp(e As MouseEventArgs)
			OnMouseUp(e)
		End Sub
		Friend Sub RaiseControlKeyDown(e As KeyEventArgs)
			OnKeyDown(e)
		End Sub

		' Relation tabs above the detail rows.
		Private Class TabStrip
			Inherits FlowLayoutPanel
			Private fItems As New List(Of String)
			Public Property SelectedIndex As Integer
			Public Event SelectedIndexChanged As EventHandler
			Public Sub New()
				Dock = DockStyle.Top
				Height = 24
			End Sub
			Public Property Items As List(Of String)
				Get
					Return fItems
				End Get
				Set(value As List(Of String))
					If value.SequenceEqual(fItems) Then Return
					fItems = value
					Controls.Clear()
					For i = 0 To value.Count - 1
						Dim n = i
						Dim b As New RadioButton With {.Text = value(i), .Appearance = Appearance.Button, .AutoSize = True, .Checked = (i = 0)}
						AddHandler b.CheckedChanged, Sub(s, e)
							If b.Checked Then
								SelectedIndex = n
								RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
							End If
						End Sub
						Controls.Add(b)
					Next
					SelectedIndex = 0
				End Set
			End Property
		End Class
	End Class
End Namespace

Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.xUi

''' <summary>
''' General data grid with its own toolbar: shows Collection (or what GridDataHelper loads into
''' GridControl) with the columns Info (a GridCustomisationHelper) builds in LoadDefaultView;
''' double-click, popup menu (with Delete when Info.AllowDelete) and refresh are passed on as events.
''' </summary>
Public Class BelnorexGrid
	Inherits UserControl

	Private ReadOnly fGridControl As New GridControl With {.Dock = DockStyle.Fill}
	Private WithEvents fView As GridView
	Private ReadOnly fInfo As New GridCustomisationHelper
	Private ReadOnly fDock As New StandaloneBarDockControl With {.Dock = DockStyle.Top}
	Private ReadOnly fEmpty As New Label With {.Text = "There are no records to show", .AutoSize = True, .ForeColor = SystemColors.GrayText, .Visible = False}
	Private fManager As BarManager
	Private fBar As Bar
	Private fRefresh As BarButtonItem
	Private fShowRefresh As Boolean
	Private fCollection As IEnumerable
	Private fDataType As Type
	Private fReadOnly As Boolean
	Private fViewLoaded As Boolean
	Private fLoaded As Boolean

	Public Event LoadDefaultView As EventHandler
	Public Event LoadDefaultViewCompleted As EventHandler
	Public Event ViewChanged As EventHandler
	Public Event RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs)
	Public Event PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)
	Public Event CustomGridViewCustomisation(sender As Object, e As CustomGridViewCustomisationInfoEventArgs)
	Public Event CustomRowFilter(sender As Object, e As RowFilterEventArgs)
	Public Event RefreshItemClick(sender As Object, e As ItemClickEventArgs)

	Public Sub New()
		fView = New GridView(fGridControl)
		fGridControl.MainView = fView
		fGridControl.ViewCollection.Add(fView)
		fView.OptionsBehavior.AutoPopulateColumns = False
		fView.OptionsView.ShowGroupPanel = False
		fInfo.Attach(fView)
		AddHandler fInfo.LoadDefaultView, Sub(s, e) RaiseEvent LoadDefaultView(Me, e)
		AddHandler fInfo.LoadDefaultViewCompleted, Sub(s, e)
													   BindReferenceKeys()
													   RaiseEvent LoadDefaultViewCompleted(Me, e)
													   RaiseEvent ViewChanged(Me, e)
												   End Sub
		Controls.Add(fGridControl)
		Controls.Add(fDock)
		Controls.Add(fEmpty)
		fEmpty.BringToFront()
		fEmpty.Location = New Point(12, 60)
		AddHandler fGridControl.DataSourceChanged, Sub() UpdateEmptyText()
	End Sub

	''' <summary>The column model of the view.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property Info As GridCustomisationHelper
		Get
			Return fInfo
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property GridView As GridView
		Get
			Return fView
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property GridControl As GridControl
		Get
			Return fGridControl
		End Get
	End Property

	''' <summary>Record type of the rows (used for captions and the stored-view key).</summary>
	Public Property DataType As Type
		Get
			Return fDataType
		End Get
		Set(value As Type)
			fDataType = value
			fInfo.DataType = value
			If value IsNot Nothing AndAlso fLoaded Then EnsureView()
		End Set
	End Property

	Public Property CustomisationKey As String
		Get
			Return fInfo.Key
		End Get
		Set(value As String)
			fInfo.Key = value
		End Set
	End Property

	''' <summary>The rows: any list of records (typically an XPCollection of the detail item).</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Collection As IEnumerable
		Get
			Return fCollection
		End Get
		Set(value As IEnumerable)
			fCollection = value
			' The designer sets Nothing while the owner is still being built: the view then loads on Load.
			If value IsNot Nothing Then EnsureView()
			fGridControl.DataSource = value
			UpdateEmptyText()
		End Set
	End Property

	''' <summary>In a view that is editable once its columns are built, a column of a bare reference of the records is
	''' bound to its key ("Ref!Key"), which the lookup editor its form gives it holds (frmSale's reporting assignments).</summary>
	Private Sub BindReferenceKeys()
		If Not fView.OptionsBehavior.Editable Then Return
		Dim recordType = TryCast(fCollection, DevExpress.Xpo.XPBaseCollection)?.ObjectClassInfo?.ClassType
		For Each col As DevExpress.XtraGrid.Columns.GridColumn In fView.Columns
			Dim type = ControlBinder.MemberTypeOf(recordType, col.FieldName)
			If type IsNot Nothing AndAlso GetType(DevExpress.Xpo.PersistentBase).IsAssignableFrom(type) Then col.FieldName &= "!Key"
		Next
	End Sub

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			If value Then fInfo.IsEditable = False
		End Set
	End Property

	Public Property ShowEmptyGridText As Boolean = True

	''' <summary>The form's bar manager; the grid's toolbar is made in it.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property BarManager As BarManager
		Get
			Return fManager
		End Get
		Set(value As BarManager)
			If value Is fManager Then Return
			fManager = value
			fBar = Nothing
			fRefresh = Nothing
			If value IsNot Nothing Then
				fDock.Manager = value
				If fShowRefresh Then AddRefreshButton()
			End If
		End Set
	End Property

	''' <summary>The grid's own toolbar.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property Bar As Bar
		Get
			If fBar Is Nothing Then
				If fManager Is Nothing Then BarManager = New BarManager() With {.Form = Me}
				fBar = New Bar(fManager, "bar" & Name) With {.DockStyle = BarDockStyle.Standalone, .StandaloneBarDockControl = fDock}
				fBar.OptionsBar.DrawDragBorder = False
				fInfo.Bar = fBar
			End If
			Return fBar
		End Get
	End Property

	Public Property ShowRefreshButton As Boolean
		Get
			Return fShowRefresh
		End Get
		Set(value As Boolean)
			fShowRefresh = value
			If value AndAlso fRefresh Is Nothing AndAlso fManager IsNot Nothing Then AddRefreshButton()
			If fRefresh IsNot Nothing Then fRefresh.Visibility = If(value, BarItemVisibility.Always, BarItemVisibility.Never)
		End Set
	End Property

	Private Sub AddRefreshButton()
		fRefresh = New BarButtonItem(fManager, "Refresh")
		AddHandler fRefresh.ItemClick, Sub(s, e) RaiseEvent RefreshItemClick(Me, e)
		Bar.AddItem(fRefresh)
	End Sub

	''' <summary>Adds a button of type T to the grid's toolbar (a new one when item is Nothing).</summary>
	Public Function AddToolbarButton(Of T As {BarItem, New})(Optional item As BelnorexBarItem(Of T) = Nothing) As BelnorexBarItem(Of T)
		If item Is Nothing Then item = New BelnorexBarItem(Of T)()
		Bar.AddItem(item.Item)
		Return item
	End Function

	Public Sub SetColumnEditable(field As DevExpress.Data.Filtering.OperandProperty, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing)
		EnsureView()
		fInfo.SetColumnEditable(field, columnEdit)
	End Sub

	''' <summary>Builds the default columns once (Handles LoadDefaultView run here).</summary>
	Private Sub EnsureView()
		If fViewLoaded Then Return
		fViewLoaded = True
		Dim e As New CustomGridViewCustomisationInfoEventArgs(CustomisationKey)
		RaiseEvent CustomGridViewCustomisation(Me, e)
		If Not e.Handled Then fInfo.LoadUserDefaultView()
	End Sub

	''' <summary>Builds the default columns now when the record type is known: GridDataHelper loads one property per
	''' column, also into a grid not shown yet (one on a tab not opened yet is loaded only when the tab opens).</summary>
	Friend Sub EnsureColumns()
		If fDataType IsNot Nothing Then EnsureView()
	End Sub

	''' <summary>Builds the default view again (e.g. after the user changed columns).</summary>
	Public Sub ResetView()
		fViewLoaded = False
		EnsureView()
	End Sub

	Protected Overrides Sub OnLoad(e As EventArgs)
		MyBase.OnLoad(e)
		fLoaded = True
		' A grid whose owner gives its DataType later (a widget, on registering) loads its view then.
		If fDataType IsNot Nothing OrElse fCollection IsNot Nothing Then EnsureView()
	End Sub

	Private Sub UpdateEmptyText()
		Dim source = TryCast(fGridControl.DataSource, ICollection)
		fEmpty.Text = If(BelnorexGridLocalizer.EmptyText, fEmpty.Text)
		fEmpty.Visible = ShowEmptyGridText AndAlso (fGridControl.DataSource Is Nothing OrElse (source IsNot Nothing AndAlso source.Count = 0))
	End Sub

	Private Sub fView_DoubleClick(sender As Object, e As EventArgs) Handles fView.DoubleClick
		Dim handle = fView.FocusedRowHandle
		If fView.IsDataRow(handle) Then RaiseEvent RowDoubleClick(Me, New RowDoubleClickEventArgs(fView, handle, fView.GetRow(handle)))
	End Sub

	Private Sub fView_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles fView.CustomRowFilter
		RaiseEvent CustomRowFilter(Me, e)
	End Sub

	Private Sub fView_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles fView.PopupMenuShowing
		If fInfo.AllowDelete AndAlso Not fReadOnly AndAlso e.Menu IsNot Nothing AndAlso e.HitInfo IsNot Nothing AndAlso fView.IsDataRow(e.HitInfo.RowHandle) Then
			e.Menu.Items.Add(New DXMenuItem("Delete", Sub() DeleteSelectedRows()) With {.BeginGroup = True})
		End If
		RaiseEvent PopupMenuShowing(Me, e)
	End Sub

	''' <summary>Deletes the chosen records (saved with the form's session).</summary>
	Private Sub DeleteSelectedRows()
		Dim rows As New List(Of Object)
		For i = 0 To fInfo.Selection.SelectedCount - 1
			rows.Add(fInfo.Selection.GetSelectedRow(i))
		Next
		If rows.Count = 0 AndAlso fView.IsDataRow(fView.FocusedRowHandle) Then rows.Add(fView.GetFocusedRow)
		If rows.Count = 0 OrElse MessageBox.Show(FindForm(), $"Delete {rows.Count} row(s)?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
		For Each row In rows
			Dim list = TryCast(fGridControl.DataSource, IList)
			If list IsNot Nothing AndAlso list.Contains(row) Then list.Remove(row)
			If IsRecord(row.GetType) Then CallByName(row, "Delete", CallType.Method)
		Next
		fGridControl.RefreshDataSource()
		UpdateEmptyText()
	End Sub

End Class

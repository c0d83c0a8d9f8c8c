Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Extensions
Imports Belnorex.xUtils

Namespace xUi

	''' <summary>A list screen: loads the MonitorType() records matching GetCriteria() into GridControl
	''' (as XPView rows with the grid's columns and RequiredFields) and opens a row's record.</summary>
	Public Class BaseMonitor
		Inherits BaseForm

		Private components As IContainer
		Private WithEvents fGridControl As DevExpress.XtraGrid.GridControl
		Private WithEvents fGridView As GridView
		Private WithEvents fOpenButtonEdit As RepositoryItemButtonEdit
		Private WithEvents fRefreshButton As BarButtonItem
		Private WithEvents fExportButton As BarButtonItem
		Private fReportMenu As BarSubItem
		Private ReadOnly fRowCount As BarStaticItem
		Private ReadOnly fExpressions As New Dictionary(Of DevExpress.XtraGrid.Columns.GridColumn, String)
		Private fCanExport As Boolean

		Friend WithEvents BarManagerBase As BarManager
		Friend WithEvents barMainBase As Bar
		Friend WithEvents barStatusBase As Bar

		''' <summary>Columns of the default view (SetupDefaultView adds them through it).</summary>
		Public ReadOnly Property GridCustomisation As New GridCustomisationHelper
		''' <summary>Fields always fetched, whether or not a column shows them.</summary>
		Public ReadOnly Property RequiredFields As New List(Of OperandProperty)
		''' <summary>Loads the rows while the form opens; when False they load once it is shown.</summary>
		Public Property LoadDataOnOpen As Boolean = True
		Public Property IncludeInactiveRecords As Boolean
		Public Property AllowDetailOpen As Boolean = True
		Public Property ShortTitle As String
		''' <summary>The rows loaded last (Nothing before the first load).</summary>
		Public ReadOnly Property CurrentData As XPView
		''' <summary>IDs of the rows to tick again (GridCustomisation.Selection) after the next load.</summary>
		Protected ReadOnly Property IdsToSelect As New List(Of Integer)
		''' <summary>ID of the row to focus after the next load.</summary>
		Protected Property IdToFocus As Integer?

		Public Sub New()
			MyBase.New()
			components = New Container()
			BarManagerBase = New BarManager(components)
			BarManagerBase.BeginInit()
			barMainBase = New Bar(BarManagerBase, "Main") With {.DockStyle = BarDockStyle.Top}
			barMainBase.OptionsBar.UseWholeRow = True
			barStatusBase = New Bar(BarManagerBase, "Status") With {.DockStyle = BarDockStyle.Bottom}
			BarManagerBase.StatusBar = barStatusBase
			fRefreshButton = New BarButtonItem(BarManagerBase, "Refresh")
			fRefreshButton.ImageOptions.SvgImage = Resources.Images.RefreshSvg
			barMainBase.AddItem(fRefreshButton)
			fRowCount = New BarStaticItem() With {.Manager = BarManagerBase}
			barStatusBase.AddItem(fRowCount)
			BarManagerBase.Form = Me
			BarManagerBase.EndInit()
			Category = FormCategory.Monitor
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				components?.Dispose()
				_CurrentData?.Dispose()
			End If
			MyBase.Dispose(disposing)
		End Sub

#Region "Designer-set members"
		''' <summary>The monitor's grid; its main view is GridView.</summary>
		<Browsable(False)>
		Public Property GridControl As DevExpress.XtraGrid.GridControl
			Get
				Return fGridControl
			End Get
			Set(value As DevExpress.XtraGrid.GridControl)
				fGridControl = value
				fGridView = TryCast(value?.MainView, GridView)
				If fGridView IsNot Nothing Then GridCustomisation.Attach(MonitorType(), Name, fGridView, barMainBase)
			End Set
		End Property

		Public ReadOnly Property GridView As GridView
			Get
				If fGridView Is Nothing AndAlso fGridControl IsNot Nothing Then fGridView = TryCast(fGridControl.MainView, GridView)
				Return fGridView
			End Get
		End Property

		''' <summary>The in-grid button that opens its row.</summary>
		Public Property OpenButtonEdit As RepositoryItemButtonEdit
			Get
				Return fOpenButtonEdit
			End Get
			Set(value As RepositoryItemButtonEdit)
				fOpenButtonEdit = value
			End Set
		End Property

		Public ReadOnly Property RefreshButton As BarButtonItem
			Get
				Return fRefreshButton
			End Get
		End Property

		''' <summary>Shows an Export button that saves the grid as a spreadsheet.</summary>
		Public Property CanExport As Boolean
			Get
				Return fCanExport
			End Get
			Set(value As Boolean)
				fCanExport = value
				If value AndAlso fExportButton Is Nothing Then
					fExportButton = New BarButtonItem(BarManagerBase, "Export")
					barMainBase.AddItem(fExportButton)
				End If
				If fExportButton IsNot Nothing Then fExportButton.Visibility = If(value, BarItemVisibility.Always, BarItemVisibility.Never)
			End Set
		End Property
#End Region

#Region "Overridables"
		Protected Overrides Sub OnSessionChanged()
			MyBase.OnSessionChanged()
			If HasSession Then Session.WritesAtOnce = True
		End Sub

		''' <summary>The persistent type the monitor lists.</summary>
		Public Overridable Function MonitorType() As Type
			Return GetType(Data.Objects.BaseObject)
		End Function

		''' <summary>Adds the default columns (through GridCustomisation or by binding designer columns).</summary>
		Protected Overridable Sub SetupDefaultView()
		End Sub

		''' <summary>The filter of the rows to load; a result without value cancels the load.</summary>
		Public Overridable Function GetCriteria() As xResult(Of CriteriaOperator)
			Return New xResult(Of CriteriaOperator)(Nothing)
		End Function

		Protected Overridable Sub OnBeforeLoadData()
		End Sub

		Protected Overridable Sub OnAfterLoadData()
		End Sub

		''' <summary>Runs while the form loads, before the saved view is restored and data loaded.</summary>
		Public Overridable Sub FormLoading()
		End Sub

		''' <summary>Runs at the end of loading the form.</summary>
		Public Overridable Sub FormLoaded()
		End Sub

		Protected Overridable Sub OnPopupMenuShowing(Senders As Object, e As PopupMenuShowingEventArgs)
		End Sub

		''' <summary>Extra entries for the add-column menu.</summary>
		Protected Overridable Function CustomAddColumnMenuItems() As List(Of BarItem)
			Return New List(Of BarItem)
		End Function

		Protected Overridable Sub AfterSetupReports()
		End Sub

		''' <summary>Opens the record of the row (key column ID of MonitorType()).</summary>
		Protected Overridable Sub OpenRow(rowHandle As Integer)
			If Not AllowDetailOpen OrElse GridView Is Nothing Then Return
			Dim row = TryCast(GridView.GetRow(rowHandle), ViewRecord)
			If row Is Nothing Then Return
			Dim id = row("ID")
			If id IsNot Nothing AndAlso Not TypeOf id Is DBNull Then DefaultFormHandler.Handler.OpenDetailForm(MonitorType(), id, Nothing)
		End Sub
#End Region

#Region "Loading"
		''' <summary>Loads the rows matching GetCriteria() with every grid column's field (expression
		''' columns are computed by the query) and the RequiredFields.</summary>
		Public Overridable Sub LoadData()
			If GridControl Is Nothing OrElse IsDisposed Then Return
			OnBeforeLoadData()
			Dim result = GetCriteria()
			If result IsNot Nothing AndAlso Not result.HasValue Then Return
			Dim criteria = LookupSetup.ActiveCriteria(MonitorType(), result?.Value, IncludeInactiveRecords)
			Me.ShowBusyOverlay(True)
			Try
				Dim view As New XPView(Session, MonitorType()) With {.Criteria = criteria}
				view.AddProperty("ID", "ID")
				For Each col As DevExpress.XtraGrid.Columns.GridColumn In GridView.Columns
					If String.IsNullOrEmpty(col.FieldName) OrElse view.Properties.Cast(Of ViewProperty).Any(Function(p) p.Name = col.FieldName) Then Continue For
					If col.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
						' an unbound column without expression (e.g. the tick column) is filled by the grid's events
						If String.IsNullOrEmpty(col.UnboundExpression) Then Continue For
						fExpressions(col) = col.UnboundExpression
						col.UnboundType = DevExpress.Data.UnboundColumnType.Bound
					End If
					Dim expression As String = Nothing
					If fExpressions.TryGetValue(col, expression) Then
						view.AddProperty(col.FieldName, CriteriaOperator.Parse(expression))
					Else
						view.AddProperty(col.FieldName, col.FieldName)
					End If
				Next
				For Each field In RequiredFields
					If Not view.Properties.Cast(Of ViewProperty).Any(Function(p) p.Name = field.PropertyName) Then view.AddProperty(field.PropertyName, field.PropertyName)
				Next
				' fetched here, so a failing query shows the message below
				view.Reload()
				Dim old = _CurrentData
				_CurrentData = view
				GridControl.DataSource = view
				old?.Dispose()
				RestoreSelection()
			Catch ex As Exception
				XtraMessageBox.Show("The list could not be loaded:" & Environment.NewLine & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				Me.HideBusyOverlay()
			End Try
			OnAfterLoadData()
			UpdateRowCount()
		End Sub

		''' <summary>Ticks the rows of IdsToSelect and focuses the row of IdToFocus, then forgets both.</summary>
		Private Sub RestoreSelection()
			For h = 0 To GridView.DataRowCount - 1
				Dim id = TryCast(GridView.GetRow(h), ViewRecord)?("ID")
				If id Is Nothing OrElse TypeOf id Is DBNull Then Continue For
				If IdsToSelect.Contains(CInt(id)) Then GridCustomisation.Selection.SelectRow(h, True)
				If IdToFocus.HasValue AndAlso CInt(id) = IdToFocus.Value Then GridView.FocusedRowHandle = h
			Next
			IdsToSelect.Clear()
			IdToFocus = Nothing
		End Sub

		''' <summary>The loaded rows that pass the grid's filter, in grid order.</summary>
		Public Function GetFilteredRecords() As List(Of ViewRecord)
			Dim rows As New List(Of ViewRecord)
			If GridView Is Nothing Then Return rows
			For h = 0 To GridView.DataRowCount - 1
				Dim r = TryCast(GridView.GetRow(h), ViewRecord)
				If r IsNot Nothing Then rows.Add(r)
			Next
			Return rows
		End Function

		Public Sub UpdateRowCount()
			fRowCount.Caption = If(GridView Is Nothing, "", $"{GridView.DataRowCount:n0} records")
		End Sub

		''' <summary>Fills a checked list with the records of type (each item a ViewRecord with ID and its text).</summary>
		Protected Sub SetupListBox(type As Type, list As CheckedListBoxControl)
			Dim display = LookupSetup.DisplayMemberOf(type)
			Dim view As New XPView(Session, type) With {.Criteria = LookupSetup.ActiveCriteria(type, Nothing, False)}
			view.AddProperty("ID", "ID")
			If display <> "ID" Then view.AddProperty(display, display)
			view.Sorting.Add(New SortProperty(display, DevExpress.Xpo.DB.SortingDirection.Ascending))
			list.Items.Clear()
			For Each record As ViewRecord In view
				list.Items.Add(New Controls.CheckedListBoxItem(record, UiObjectHelper.DisplayText(record(display))))
			Next
		End Sub
#End Region

#Region "Toolbar"
		Public Function AddToolbarButton(Of T As {BarItem, New})(ByRef item As BelnorexBarItem(Of T)) As BelnorexBarItem(Of T)
			If item Is Nothing Then item = New BelnorexBarItem(Of T)()
			item.Attach(BarManagerBase, barMainBase)
			Return item
		End Function

		Public Function AddToolbarButton(Of T As {BarItem, New})(Optional target As Object = Nothing, Optional caption As String = Nothing) As BelnorexBarItem(Of T)
			Dim item = If(TypeOf target Is T, New BelnorexBarItem(Of T)(CType(target, T)), New BelnorexBarItem(Of T)())
			If Not String.IsNullOrEmpty(caption) Then item.Item.Caption = caption
			item.Attach(BarManagerBase, If(TryCast(target, Bar), barMainBase))
			Return item
		End Function

		Public Function AddMainButton(Of T As {BarItem, New})(ByRef item As BelnorexBarItem(Of T)) As BelnorexBarItem(Of T)
			Return AddToolbarButton(item)
		End Function

		Public Function AddMainButton(Of T As {BarItem, New})() As BelnorexBarItem(Of T)
			Return AddToolbarButton(Of T)(CObj(Nothing))
		End Function

		''' <summary>Adds an item to the Reports menu of the toolbar.</summary>
		Public Function AddReportMenuButton(Of T As {BarItem, New})(ByRef item As BelnorexBarItem(Of T)) As BelnorexBarItem(Of T)
			If item Is Nothing Then item = New BelnorexBarItem(Of T)()
			If fReportMenu Is Nothing Then
				fReportMenu = New BarSubItem(BarManagerBase, "Reports")
				barMainBase.AddItem(fReportMenu)
			End If
			If item.Item.Manager Is Nothing Then item.Item.Manager = BarManagerBase
			If item.BarLink Is Nothing Then item.BarLink = fReportMenu.AddItem(item.Item)
			Return item
		End Function

		Private Sub fRefreshButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles fRefreshButton.ItemClick
			LoadData()
		End Sub

		Private Sub fExportButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles fExportButton.ItemClick
			Using dlg As New SaveFileDialog With {.Filter = "Excel Workbook (*.xlsx)|*.xlsx", .FileName = If(ShortTitle, Text) & ".xlsx"}
				If dlg.ShowDialog(Me) = DialogResult.OK Then GridControl.ExportToXlsx(dlg.FileName)
			End Using
		End Sub
#End Region

#Region "Grid events"
		Private Sub fGridView_DoubleClick(sender As Object, e As EventArgs) Handles fGridView.DoubleClick
			If fGridView.FocusedRowHandle >= 0 Then OpenRow(fGridView.FocusedRowHandle)
		End Sub

		Private Sub fOpenButtonEdit_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles fOpenButtonEdit.ButtonClick
			If GridView IsNot Nothing Then OpenRow(GridView.FocusedRowHandle)
		End Sub

		Private Sub fGridView_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles fGridView.PopupMenuShowing
			OnPopupMenuShowing(sender, e)
		End Sub

		Private Sub fGridView_ColumnFilterChanged(sender As Object, e As EventArgs) Handles fGridView.ColumnFilterChanged
			UpdateRowCount()
		End Sub
#End Region

#Region "Saved view"
		''' <summary>The monitor's current view (columns, filter) and its filter settings.</summary>
		Protected Overridable Function GetMonitorViewInfo() As GridViewCustomisationInfo
			Return New GridViewCustomisationInfo(GridView)
		End Function

		''' <summary>Applies the monitor's own settings of a view saved by GetMonitorViewInfo (the base has
		''' already applied its grid layout).</summary>
		Protected Overridable Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
		End Sub

		''' <summary>Title of the user's UICustomisation record holding this monitor's view.</summary>
		Private ReadOnly Property ViewInfoKey As String
			Get
				Return "Monitor." & Name
			End Get
		End Property

		''' <summary>Applies the user's saved view: its values are set on a fresh GetMonitorViewInfo(), so parts
		''' a subclass restores in its setters (pivot, chart) reach the controls.</summary>
		Private Sub RestoreViewInfo()
			Try
				Dim saved = UICustomisationManager.Current.GetDefaultUserAsync(ViewInfoKey).Result
				If saved Is Nothing OrElse String.IsNullOrEmpty(saved.Data) Then Return
				Dim info = GetMonitorViewInfo()
				GridViewCustomisationInfo.ReadXml(info, saved.Data)
				info.ApplyTo(GridView)
				SetMonitorViewInfo(info)
			Catch ex As Exception
				Trace.WriteLine($"Saved view of {Name} not restored: {ex.Message}")
			End Try
		End Sub

		Private Sub SaveViewInfo()
			Try
				Dim xml = GetMonitorViewInfo()?.GetXml()
				If xml Is Nothing Then Return
				Dim saved = UICustomisationManager.Current.GetDefaultUserAsync(ViewInfoKey).Result
				If saved Is Nothing Then
					UICustomisationManager.Current.CreateAsync(ViewInfoKey, xml).Wait()
				Else
					saved.Data = xml
				End If
				UICustomisationManager.Current.CommitChangesAsync().Wait()
			Catch ex As Exception
				Trace.WriteLine($"View of {Name} not saved: {ex.Message}")
			End Try
		End Sub
#End Region

		Protected Overrides Sub OnLoad(e As EventArgs)
			MyBase.OnLoad(e)
			If DesignMode OrElse IsDisposed OrElse GridView Is Nothing Then Return
			SetupDefaultView()
			For Each col In GridView.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).Where(Function(c) String.IsNullOrEmpty(c.FieldName) AndAlso String.IsNullOrEmpty(c.UnboundExpression)).ToList()
				GridView.Columns.Remove(col)
			Next
			FormLoading()
			Dim columnItems = CustomAddColumnMenuItems()
			If columnItems IsNot Nothing AndAlso columnItems.Count > 0 Then
				Dim menu As New BarSubItem(BarManagerBase, "Add Column")
				menu.AddItems(columnItems.ToArray())
				barMainBase.AddItem(menu)
			End If
			AfterSetupReports()
			RestoreViewInfo()
			If LoadDataOnOpen Then LoadData()
			FormLoaded()
		End Sub

		Protected Overrides Sub OnShown(e As EventArgs)
			MyBase.OnShown(e)
			If Not LoadDataOnOpen AndAlso Not DesignMode AndAlso GridView IsNot Nothing Then LoadData()
		End Sub

		Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
			MyBase.OnFormClosing(e)
			If Not e.Cancel AndAlso GridView IsNot Nothing Then SaveViewInfo()
		End Sub

	End Class

End Namespace

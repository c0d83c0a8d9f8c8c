' Lists every concrete BaseObject subclass found in that type's assembly, sorted by type name, and
' lets the user double-click one to edit all its records in a grid. The grid gets a column for
' each editable persistent property, and reference properties are edited through lookups. The
' records come from a server-side XPO collection source built on the shared Session. Changes are
' committed after each row update and again when the form closes.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects

Namespace xWinClient
Public Class frmAdministration
	''' <summary>
	''' Keyed by the short type name, so Add throws during load if two concrete subclasses share a
	''' Name.
	''' </summary>
	Dim DatabaseObjects As New SortedList(Of String, Type)
	Private Sub FrmAdministartion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Posting the editor and updating the row push a pending cell edit into the object before
		' Save commits; otherwise that edit would be lost.
		grdvAdministration.PostEditor()
		grdvAdministration.UpdateCurrentRow()
		Save()
	End Sub
	Private Sub FrmAdministartion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Dim Abo As Type = GetType(BaseObject)
		For Each T As Type In Abo.Assembly.GetTypes
			If GetType(BaseObject).IsAssignableFrom(T) And Not T.IsAbstract Then
				DatabaseObjects.Add(T.Name, T)
			End If
		Next
		liClassNames.Items.Clear()
		Dim aList As New List(Of Type)
		For Each t As Type In DatabaseObjects.Values
			aList.Add(t)
		Next
		' The list follows the SortedList's key order, so the types appear alphabetically by name.
		liClassNames.DataSource = aList
		liClassNames.DisplayMember = "Name"
		liClassNames.ValueMember = "FullName"
	End Sub

	Private _DataServer As DevExpress.Xpo.XPServerCollectionSource
	Private Property DataServer() As DevExpress.Xpo.XPServerCollectionSource
		Set(ByVal Value As DevExpress.Xpo.XPServerCollectionSource)
			' The grid is detached before the old source is disposed, so it is never left bound to
			' a disposed source; failures from Dispose are ignored.
			grdAdministration.DataSource = Nothing
			If _DataServer IsNot Nothing Then
				Try
					_DataServer.Dispose()
				Catch ex As Exception
				End Try
			End If
			_DataServer = Value
			grdAdministration.DataSource = _DataServer
			Bar1.Visible = False
		End Set
		Get
			Return _DataServer
		End Get
	End Property
	Private Sub liClassNames_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles liClassNames.MouseDoubleClick
		If liClassNames.SelectedItem Is Nothing Then Return
		grdvAdministration.Columns.Clear()
		Dim Ci As DevExpress.Xpo.Metadata.XPClassInfo = Session.This.GetClassInfo(CType(liClassNames.SelectedItem, Type))
		For Each MI As DevExpress.Xpo.Metadata.XPMemberInfo In Ci.PersistentProperties
			' Key members, read-only and non-public members, and the GUID, Subscription and
			' IsImport members get no column.
			If Not MI.IsReadOnly And MI.IsPublic And MI.Name <> "GUID" And MI.Name <> "Subscription" And Not MI.IsKey And MI.Name <> "IsImport" Then
				' A reference property such as Customer becomes the column "Customer!Key", which
				' binds to the referenced object's key. The caption falls back to the member name
				' when DisplayName is empty.
				Dim GC As DevExpress.XtraGrid.Columns.GridColumn = grdvAdministration.Columns.AddVisible(MI.Name & If(MI.ReferenceType Is Nothing, "", "!Key"), If(String.IsNullOrEmpty(MI.DisplayName), MI.Name, MI.DisplayName))
				If Not MI.ReferenceType Is Nothing Then
					Dim REp As New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
					' The display-text handler later casts this lookup's DataSource to an XPView.
					SetupLookupEditAsync(MI.ReferenceType.ClassType, REp, Nothing, True, True, False)
					GC.ColumnEdit = REp
				End If
			End If
		Next
		' The source is assigned through DataServer, so the previous source is disposed and the
		' columns built above are already in place.
		DataServer = New DevExpress.Xpo.XPServerCollectionSource(Session, Ci) With {.AllowEdit = True, .AllowNew = True}
		grdvAdministration.BestFitColumns()
		grdvAdministration.ViewCaption = String.Format("Viewing all {0} items", CType(liClassNames.SelectedItem, Type).Name)
		grdAdministration.Show()
	End Sub

	Private Sub liClassNames_SelectedindexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles liClassNames.SelectedIndexChanged
	End Sub

	Private Sub grdvAdministration_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles grdvAdministration.CustomColumnDisplayText
		' A "!Key" column holds the referenced record's key while its lookup lists the records of that type, so the
		' cell shows the display text of the record with that key.
		Dim lookup = TryCast(e.Column.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
		If lookup Is Nothing OrElse e.Value Is Nothing OrElse IsDBNull(e.Value) Then Return
		e.DisplayText = Session.GetObjectByKey(CType(lookup.DataSource, DevExpress.Xpo.XPView).ObjectClassInfo, e.Value)?.ToString()
	End Sub

	Private Sub grdvAdministration_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles grdvAdministration.RowUpdated
		' Every completed row edit is committed at once, not batched until the form closes.
		Save()
	End Sub

	Private Sub Save()
		Using New xUtils.WaitHelper
			Session.CommitChanges()
		End Using
	End Sub
End Class
End Namespace

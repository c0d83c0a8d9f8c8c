' Provides a generic administration grid for the persistent type passed to the constructor. On
' load it fetches every object of that type asynchronously into an XPO collection bound to the
' grid. It then builds one column per editable public persistent property, skipping the names in
' HiddenFields. References to Entity get a button editor backed by a client search, other
' references get a key lookup, and enums get a list of names. Save commits the session; Cancel
' deletes new objects and reloads changed ones. Both buttons follow the session's transaction
' state, and the session is disposed with the control.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Xpo
Imports DevExpress.Xpo.Metadata
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Public Class AdminGeneric
    Inherits AdminBase
    ''' <summary>
    ''' Property names excluded from column generation. They are matched against XPMemberInfo.Name
    ''' in Load.
    ''' </summary>
    Dim fHiddenFields As List(Of String)
    Dim fDataType As Type
    Dim fCollection As XPCollection

    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()

        ' The base handler runs first; after it, Save and Cancel are enabled exactly while
        ' Session.InTransaction is true.
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    Private ReadOnly Property DataType As Type
        Get
            Return fDataType
        End Get
    End Property

    Public Sub New(ByVal DataType As Type)
        Me.InitializeComponent()

        fDataType = DataType
        ' Columns for the GUID, lock and audit fields of BaseObject are hidden by default.
        fHiddenFields = New List(Of String)(New String() {BaseObject.Fields.GUID.PropertyName, BaseObject.Fields.LockedBy.PropertyName, BaseObject.Fields.LockedOn.PropertyName, BaseObject.Fields.CreatedByFullname.PropertyName, BaseObject.Fields.CreatedBy.PropertyName, BaseObject.Fields.CreatedOn.PropertyName, BaseObject.Fields.LastModifiedBy.PropertyName, BaseObject.Fields.LastModifiedOn.PropertyName})

    End Sub

    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        ' The control disposes its session together with itself.
        If Me.Session IsNot Nothing Then
            Me.Session.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Returns the live list, so names added before Load fires suppress those columns; columns are
    ''' built only in Load.
    ''' </summary>
    Public ReadOnly Property HiddenFields As List(Of String)
        Get
            Return fHiddenFields
        End Get
    End Property

    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the designer, data loading and column generation are skipped.
        If Me.DesignMode Then
            Exit Sub
        End If

        Me.ReloadCollection()
        Me.grdvAdmin.Columns.Clear()

        Dim info As XPClassInfo = Me.Session.This.GetClassInfo(DataType)
        For Each prop As XPMemberInfo In info.PersistentProperties
            If (Not prop.IsReadOnly) And (prop.IsPublic) And ((prop.IsKey And Not prop.IsAutoGenerate) Or Not prop.IsKey) And Not Me.HiddenFields.Contains(prop.Name) Then

                Dim ltype As Type = Nothing
                Dim isNullable As Boolean = False
                If prop.MemberType IsNot Nothing Then
                    ' For Integer? this gives Integer and marks it nullable. For a non-nullable
                    ' type GetUnderlyingType returns Nothing, so the member type is used as is.
                    ltype = Nullable.GetUnderlyingType(prop.MemberType)
                    If ltype Is Nothing Then ltype = prop.MemberType Else isNullable = True
                End If

                If prop.ReferenceType IsNot Nothing Then
                    ' Entity references bind to "Name!", the XPO path to the referenced object
                    ' itself. The button editor assigns a whole Entity found through client
                    ' search.
                    If prop.ReferenceType.ClassType Is GetType(Entity) Then
                        Dim column = Me.grdvAdmin.Columns.AddVisible(prop.Name & "!", If(String.IsNullOrEmpty(prop.DisplayName), prop.Name, prop.DisplayName))
                        Dim Edit As New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
                        column.ColumnEdit = Edit
                        AddHandler Edit.ButtonClick, AddressOf Me.BelnorexRefEntityField_ButtonClick
                        AddHandler Edit.ParseEditValue, AddressOf Me.BelnorexRefEntityField_ParseEditValue

                    Else
                        ' Other references bind to "Name!Key", the XPO path to the referenced
                        ' object's key, so the lookup edits the key value.
                        Dim ReferenceColumn = Me.grdvAdmin.Columns.AddVisible(prop.Name & "!Key", If(String.IsNullOrEmpty(prop.DisplayName), prop.Name, prop.DisplayName))
                        Dim RefEdit As New RepositoryItemLookUpEdit
                        RefEdit.NullText = ""
                        RefEdit.NullValuePrompt = ""
                        Me.SetupLookupEdit(prop.ReferenceType.ClassType, RefEdit, Nothing, True, True, True)
                        ReferenceColumn.ColumnEdit = RefEdit


                    End If
                ElseIf (ltype IsNot Nothing) AndAlso ltype.IsEnum Then
                    Dim Edit As New RepositoryItemLookUpEdit
                    Edit.TextEditStyle = TextEditStyles.HideTextEditor
                    Dim ints As New List(Of Object)
                    For Each item In System.Enum.GetValues(ltype)
                        ' Each enum value becomes an anonymous ID/Title pair. ID stores the enum
                        ' value and Title shows its name.
                        ints.Add(New With {.ID = item, .Title = [Enum].GetName(ltype, item)})
                    Next
                    Edit.NullText = ""
                    Edit.NullValuePrompt = ""
                    Edit.DataSource = ints
                    Edit.ValueMember = "ID"
                    Edit.DisplayMember = "Title"

                    If isNullable Then
                        ' Inserting Clear at index 0 moves the dropdown button to index 1, so
                        ' ActionButtonIndex must follow it to keep the list opening.
                        Edit.Buttons.Insert(0, New EditorButton(ButtonPredefines.Clear))
                        Edit.ActionButtonIndex = 1
                        Edit.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
                        AddHandler Edit.ButtonClick, Sub(obj, args)
                                                         ' Only the Clear button resets the value to Nothing,
                                                         ' which AllowNullInput permits.
                                                         If (args.Button IsNot Nothing) AndAlso (args.Button.Kind = ButtonPredefines.Clear) Then
                                                             CType(obj, LookUpEdit).EditValue = Nothing
                                                         End If
                                                     End Sub
                    End If

                    Dim column = Me.grdvAdmin.Columns.AddVisible(prop.Name, If(String.IsNullOrEmpty(prop.DisplayName), prop.Name, prop.DisplayName))
                    column.ColumnEdit = Edit
                Else
                    ' Remaining scalar properties use the grid's default editor. Color cells are
                    ' switched in CustomRowCellEdit.
                    Dim column = Me.grdvAdmin.Columns.AddVisible(prop.Name, If(String.IsNullOrEmpty(prop.DisplayName), prop.Name, prop.DisplayName))

                End If
            End If
        Next

    End Sub

    Private Sub ReloadCollection()
        ' The grid is unbound before the old collection is disposed.
        Me.grdAdmin.DataSource = Nothing
        If Me.fCollection IsNot Nothing Then Me.fCollection.Dispose()
        ' The grid stays hidden with the loading indicator running until the LoadAsync callback.
        ' The callback restores both on success and on error.
        Me.grdAdmin.Hide()
        Me.BelnorexLoading1.Start()
        fCollection = Session.GetCollection(DataType, Nothing, True, Nothing, False, False)
        fCollection.LoadAsync(Sub(results As ICollection(), ex As Exception)
                                  Me.grdAdmin.Show()
                                  Me.BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then
                                      XtraMessageBox.Show("On Load Error: " & ex.Message)
                                  End If
                              End Sub)
        Me.grdAdmin.DataSource = fCollection
        Me.grdvAdmin.BestFitColumns()


    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Session.CommitChanges()
        Catch ex As Exception

            XtraMessageBox.Show("On Save Error: " & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCancel.ItemClick
        ' New objects are gathered into a separate list first, so deleting them does not alter
        ' fCollection while it is being enumerated.
        Dim lst As New List(Of BaseObject)
        For Each lobj As BaseObject In Me.fCollection
            If lobj.IsNew Then lst.Add(lobj)
        Next

        ' Takes items from the front of the list until it is empty.
        While lst.Count <> 0
            Dim delitem As BaseObject = lst(0)
            lst.Remove(delitem)
            delitem.Delete(False)
        End While

        ' After the new objects are removed, edited objects that were already loaded are refreshed
        ' from the data store.
        Me.Session.ReloadChangedObjects()
    End Sub

    Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles grdvAdmin.CustomRowCellEdit
        ' The color editor is installed the first time a Color value is met. It replaces the whole
        ' column's editor, so every row in that column uses it afterwards.
        If e.CellValue IsNot Nothing Then
            If TypeOf e.CellValue Is Color Then
                If (e.Column.ColumnEdit Is Nothing) OrElse Not (TypeOf e.Column.ColumnEdit Is RepositoryItemColorEdit) Then
                    e.Column.ColumnEdit = New RepositoryItemColorEdit
                    e.RepositoryItem = e.Column.ColumnEdit
                End If
            End If
        End If
    End Sub

    Private Sub grdvAdmin_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles grdvAdmin.PopupMenuShowing
        ' Adds an export item to every grid popup menu. The suggested file name is the type name
        ' followed by a yyMMddHHmm timestamp.
        e.Menu.Items.Add(New DXMenuItem("Export to XLSX", Sub(o, a)
                                                              Using sDialog As New SaveFileDialog
                                                                  sDialog.Filter = "Excel|*.xlsx"
                                                                  sDialog.Title = "File to save"
                                                                  sDialog.FileName = $"{DataType.Name} Listing - {Date.Now:yyMMddHHmm}.xlsx"
                                                                  If sDialog.ShowDialog = DialogResult.OK Then
                                                                      Using fStream = IO.File.Create(sDialog.FileName)
                                                                          ' Export writes the grid's current contents to the
                                                                          ' file stream created from the dialog's path.
                                                                          Me.grdAdmin.ExportToXlsx(fStream)
                                                                          fStream.Flush()
                                                                      End Using
                                                                  End If
                                                              End Using
                                                          End Sub).SetSvgImage(Resources.Images.DocumentXLSXSvg))
    End Sub

    Private Sub BelnorexRefEntityField_ButtonClick(editor As Object, arg As ButtonPressedEventArgs)
        Dim EntityID As Integer
        ' Search returns the chosen ID through EntityID, with an empty search term.
        BelnorexClientSelect.Search(Me.Session, EntityID, "")
        Dim _Entity = Me.Session.GetObjectByKey(Of Entity)(EntityID)
        ' The editor changes only when an Entity exists for the returned ID.
        If _Entity IsNot Nothing Then
            CType(editor, ButtonEdit).EditValue = _Entity
        End If
    End Sub

    Private Sub BelnorexRefEntityField_ParseEditValue(editor As Object, arg As ConvertEditValueEventArgs)
        Dim EntityID As Integer
        ' Typed text is used as the search term, so entering a name can resolve to an Entity.
        If TypeOf arg.Value Is String Then
            BelnorexClientSelect.Search(Me.Session, EntityID, CType(arg.Value, String))
            Dim _Entity = Me.Session.GetObjectByKey(Of Entity)(EntityID)
            If _Entity IsNot Nothing Then
                arg.Value = _Entity
                ' Marking the event handled makes the editor keep the Entity object instead of the
                ' string. If no Entity is found, the value goes to default parsing.
                arg.Handled = True
            End If
        End If
    End Sub

End Class

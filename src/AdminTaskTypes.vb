' An admin form for editing ItemField records, with a grid of all records and a detail layout
' bound to the focused row. On load, the grid is filled asynchronously from the shared Session and
' the lookup editors are set up; each change of focused row rebinds the detail controls. Edits
' stay in the Session until Save commits them or Cancel discards them, and both buttons follow the
' Session's transaction state. A flyout panel adds non-empty, unique strings to the focused
' record's Values list.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Public Class AdminTaskTypes
    Inherits AdminBase

    ''' <summary>
    ''' The base handling runs first; Save and Cancel are then enabled only while
    ''' Session.InTransaction is true.
    ''' </summary>
    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The form owns its Session and disposes it together with itself.
    ''' </summary>
    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        '#### Free Resources ##
        If Session IsNot Nothing Then
            Session.Dispose()
        End If
    End Sub

    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ReloadCollection()
            SetDetailView()
            ' Maps each ValueTypeEnum member to its name, so the lookup shows the name but writes
            ' the enum value into ValueType.
            Dim dic = New Dictionary(Of ItemField.ValueTypeEnum, String)
            For Each type As ItemField.ValueTypeEnum In [Enum].GetValues(GetType(ItemField.ValueTypeEnum))
                dic.Add(type, [Enum].GetName(GetType(ItemField.ValueTypeEnum), type))
            Next
            ' The list holds KeyValuePair items, so "Value" is the displayed name and "Key" is the
            ' stored enum.
            luValueType.Properties.DataSource = dic.ToList
            luValueType.Properties.DisplayMember = "Value"
            luValueType.Properties.ValueMember = "Key"

            luValueType.Properties.Columns.Add(New LookUpColumnInfo("Value", "Type"))

            SetupLookupEdit(Of ItemValue.ItemValueLinkTypeEnum)(luLinkType, Nothing, False, False)
            SetupLookupEdit(Of ItemValue.ItemValueLinkTypeEnum)(rluLinkType, Nothing, False, False)
        End If
    End Sub

    Private fCollection As XPCollection

    ''' <summary>
    ''' The previous collection is disposed before being replaced, and the grid stays hidden behind
    ''' the loading indicator until the async callback shows it again.
    ''' </summary>
    Private Sub ReloadCollection()
        grdAdmin.DataSource = Nothing
        If fCollection IsNot Nothing Then
            fCollection.Dispose()
        End If
        grdAdmin.Hide()
        Me.BelnorexLoading1.Start()
        fCollection = Session.GetCollection(GetType(ItemField), Nothing, True, Nothing, False, False)
        ' The callback runs whether or not loading failed, so the grid is always restored and its
        ' columns best-fitted even after an error message.
        fCollection.LoadAsync(Sub(results, ex)
                                  grdAdmin.Show()
                                  Me.BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then
                                      XtraMessageBox.Show("On Load Error: " + ex.Message)
                                  End If
                                  grdvAdmin.BestFitColumns()
                              End Sub)
        ' The collection is bound right after the load starts, before its results arrive.
        grdAdmin.DataSource = fCollection
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Session.CommitChanges()
        Catch ex As Exception
            XtraMessageBox.Show("On Save Error: " + ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCancel.ItemClick
        ' New objects are gathered first and deleted afterwards, so fCollection is not changed
        ' while it is being enumerated.
        Dim tobeRemoved = New List(Of BaseObject)
        For Each item As BaseObject In fCollection
            If item.IsNew Then
                tobeRemoved.Add(item)
            End If
        Next
        Do Until tobeRemoved.Count = 0
            Dim obj As BaseObject = tobeRemoved(0)
            tobeRemoved.Remove(obj)
            obj.Delete(False)
        Loop
        ' After the new objects are removed, objects that were already stored and then modified
        ' are reloaded from the data store.
        Session.ReloadChangedObjects()
    End Sub

    Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles grdvAdmin.CustomRowCellEdit
        ' Any cell holding a Color gets a color editor; the column's editor is replaced only once,
        ' and later cells reuse it.
        If e.CellValue IsNot Nothing AndAlso TypeOf e.CellValue Is System.Drawing.Color Then
            If e.Column.ColumnEdit Is Nothing OrElse Not (TypeOf e.Column.ColumnEdit Is RepositoryItemColorEdit) Then
                e.Column.ColumnEdit = New RepositoryItemColorEdit()
                e.RepositoryItem = e.Column.ColumnEdit
            End If
        End If
    End Sub

    Private Sub grdvAdmin_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles grdvAdmin.FocusedRowChanged
        SetDetailView()
    End Sub

    ''' <summary>
    ''' Nothing when no row is focused or the focused row is not an ItemField.
    ''' </summary>
    Private ReadOnly Property TaskType As ItemField
        Get
            Return TryCast(grdvAdmin.GetFocusedRow(), ItemField)
        End Get
    End Property

    ''' <summary>
    ''' The detail editors are rebound on every focus change; with no focused record, the layout is
    ''' hidden instead.
    ''' </summary>
    Private Sub SetDetailView()
        If TaskType IsNot Nothing Then
            LayoutControl1.Visible = True
            txtTitle.Bind(TaskType, "Title")
            luValueType.Bind(TaskType, New OperandProperty("ValueType"), BindType.Default, Nothing)
            chkObsolete.Bind(TaskType, "IsObsolete")
            lstValues.DataSource = TaskType.Values
            luLinkType.Bind(TaskType, ItemField.Fields.LinkType, BindType.Default, Nothing)
            colTitle.Bind(New OperandProperty("Title"), BindType.Default)
            colObsolete.Bind(New OperandProperty("IsObsolete"), BindType.Default)
        Else
            LayoutControl1.Visible = False
        End If
    End Sub

    Private Sub WindowsUIButtonPanel1_Click(sender As Object, e As EventArgs) Handles WindowsUIButtonPanel1.Click

    End Sub

    Private Sub WindowsUIButtonPanel1_ButtonClick(sender As Object, e As ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        ' The buttons are told apart by caption text, so the captions must stay exactly "Add" and
        ' "Remove".
        Select Case e.Button.Properties.Caption
            Case "Add"
                FlyoutPanel1.ShowPopup()
            Case "Remove"
                Try
                    ' CStr of an empty selection gives Nothing, and any exception raised here is
                    ' swallowed.
                    TaskType.Values.Remove(CStr(lstValues.SelectedItem))
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub ListBoxControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstValues.SelectedIndexChanged
        WindowsUIButtonPanel1.Buttons("Remove").Properties.Enabled = lstValues.SelectedItem IsNot Nothing
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The record is created in the form's Session, so Save and Cancel cover it too.
        Dim _Task As New ItemField(Session)
        fCollection.Add(_Task)
        ' The collection index is converted to a grid row handle; focusing the row fires
        ' FocusedRowChanged, which binds the detail view before the title box gets focus.
        grdvAdmin.FocusedRowHandle = grdvAdmin.GetRowHandle(fCollection.IndexOf(_Task))
        txtTitle.Focus()
    End Sub

    Private Sub WindowsUIButtonPanel2_ButtonClick(sender As Object, e As ButtonEventArgs) Handles WindowsUIButtonPanel2.ButtonClick
        Select Case e.Button.Properties.Caption
            Case "OK"
                ' CStr(Nothing) gives Nothing, so both an empty box and an empty string are
                ' rejected here.
                If String.IsNullOrEmpty(CStr(txtLinkSale.EditValue)) Then
                    XtraMessageBox.Show("Please enter in a value", "Require Value")
                    txtLinkSale.Focus()
                    txtLinkSale.SelectAll()
                    Return
                End If
                If TaskType.Values.Contains(txtLinkSale.EditValue.ToString) Then
                    XtraMessageBox.Show("This value is already in the list, please check and try again", "Needs to be unique")
                    txtLinkSale.Focus()
                    txtLinkSale.SelectAll()
                    Return
                End If
                ' The flyout stays open after a value is added, so several values can be entered
                ' in a row; only Close clears the box and hides the panel.
                TaskType.Values.Add(txtLinkSale.EditValue.ToString)

            Case "Close"
                txtLinkSale.EditValue = ""
                FlyoutPanel1.HidePopup()
        End Select
    End Sub

End Class

' Admin screen for sale fee categories: it loads every SaleFeeCategory from the form's Session
' into a grid in the background and shows an editor panel bound to whichever row has focus. All
' edits stay in that shared Session until Save commits them, while Cancel discards new objects and
' reloads changed ones. Save and Cancel are enabled only while the Session is in a transaction.
' The list box and button panel add parts to, or remove parts from, the focused category.
Imports Belnorex.Extensions
Public Class AdminFeeCategory

    Private fCollection As DevExpress.Xpo.XPCollection

    ''' <summary>
    ''' Keeps Save and Cancel enabled only while the Session reports an open transaction.
    ''' </summary>
    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The form disposes its Session here, so objects loaded through it should not be used after
    ''' the form closes.
    ''' </summary>
    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Session IsNot Nothing Then
            Session.Dispose()
        End If
    End Sub
    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles Me.Load
        If DesignMode Then Exit Sub
        ReloadCollection()

        ' Runs after the grid is bound, so the panel either binds to the focused row or hides when
        ' there is none.
        SetDetailView()

        ListBoxControl1.DisplayMember = "Description"
    End Sub
    Private Sub ReloadCollection()
        ' The grid is detached before the old collection is disposed, so it never stays bound to a
        ' disposed collection.
        grdAdmin.DataSource = Nothing
        If fCollection IsNot Nothing Then
            fCollection.Dispose()
        End If
        grdAdmin.Hide()
        BelnorexLoading1.Start()
        fCollection = Session.GetCollection(GetType(Data.Objects.SaleFeeCategory), Nothing, True, Nothing, False, False)
        ' The callback runs when loading ends; it shows the grid again, stops the loading
        ' indicator and reports any error. The grid is bound right after the load starts, before
        ' the results arrive.
        fCollection.LoadAsync(Sub(results, ex)
                                  grdAdmin.Show()
                                  BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then
                                      DevExpress.XtraEditors.XtraMessageBox.Show("On Load Error: " & ex.Message)
                                  End If
                              End Sub)
        grdAdmin.DataSource = fCollection
        grdvAdmin.BestFitColumns()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Session.CommitChanges()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("On Save Error: " & ex.Message)
        End Try
    End Sub
    Private Sub btnCancel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        ' New objects are copied into a separate list first, so the deletes below do not change
        ' fCollection while the For Each is still walking it.
        Dim objectsToDelete As New List(Of Data.Objects.BaseObject)
        For Each item As Data.Objects.BaseObject In fCollection
            If item.IsNew Then
                objectsToDelete.Add(item)
            End If
        Next
        ' Each pass takes and removes the first entry until the list is empty, deleting each new
        ' object once.
        While objectsToDelete.Count <> 0
            Dim o As Data.Objects.BaseObject = objectsToDelete(0)
            objectsToDelete.Remove(o)
            o.Delete(False)
        End While
        ' Runs after the new objects are deleted, so existing objects in the Session return to
        ' their stored values.
        Session.ReloadChangedObjects()
    End Sub

    Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles grdvAdmin.CustomRowCellEdit
        If e.CellValue IsNot Nothing Then
            ' A cell holding a Color gets a color editor, which is stored on the column so later
            ' cells in it reuse the same editor.
            If TypeOf (e.CellValue) Is Drawing.Color Then
                If e.Column.ColumnEdit Is Nothing OrElse Not TypeOf (e.Column.ColumnEdit) Is DevExpress.XtraEditors.Repository.RepositoryItemColorEdit Then
                    e.Column.ColumnEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
                    e.RepositoryItem = e.Column.ColumnEdit
                End If
            End If
        End If
    End Sub

    Private Sub grdvAdmin_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdvAdmin.FocusedRowChanged
        SetDetailView()
    End Sub

    Private ReadOnly Property Category As Data.Objects.SaleFeeCategory
        Get
            ' Returns Nothing when no row has focus or the focused row is not a SaleFeeCategory,
            ' and every caller checks for that.
            Return TryCast(grdvAdmin.GetFocusedRow(), Data.Objects.SaleFeeCategory)
        End Get
    End Property
    Private Sub SetDetailView()
        If Category IsNot Nothing Then
            LayoutControl1.Visible = True
            ' The bindings are set again on each focus change, so the editors and the parts list
            ' follow the focused category.
            txtTitle.Bind(Category, "Title")
            chkObsolete.Bind(Category, "IsObsolete")
            txtPercent.Bind(Category, "DefaultPercent")
            txtAmount.Bind(Category, "DefaultAmount")
            ListBoxControl1.DataSource = Category.Parts

            colTitle.Bind("Title")
            colPercent.Bind("DefaultPercent")
            colAmount.Bind("DefaultAmount")
            colObsolete.Bind("IsObsolete")
        Else
            LayoutControl1.Visible = False
        End If
    End Sub

    Private Sub WindowsUIButtonPanel1_Click(sender As Object, e As EventArgs) Handles WindowsUIButtonPanel1.Click

    End Sub

    Private Sub WindowsUIButtonPanel1_ButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        Select Case e.Button.Properties.Caption
            Case "Add"
                Dim part As Data.Objects.Part = Nothing
                ' A part is added only when Search returns True and a category has focus.
                If frmSelectPart.Search(Session, part, "", True) Then
                    If Category IsNot Nothing Then
                        Category.Parts.Add(part)
                    End If
                End If
            Case "Remove"
                Dim part As Data.Objects.Part
                If ListBoxControl1.SelectedItem Is Nothing Then Exit Sub
                part = TryCast(ListBoxControl1.SelectedItem, Data.Objects.Part)
                If Category IsNot Nothing Then
                    Category.Parts.Remove(part)
                End If
        End Select
    End Sub

    Private Sub ListBoxControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        ' Remove stays disabled until a part is selected in the list.
        WindowsUIButtonPanel1.Buttons("Remove").Properties.Enabled = ListBoxControl1.SelectedItem IsNot Nothing
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim c As New Belnorex.Data.Objects.SaleFeeCategory(Session)
        fCollection.Add(c)
        ' Moving focus to the new row raises FocusedRowChanged, which binds the editors to the new
        ' category before txtTitle receives focus.
        grdvAdmin.FocusedRowHandle = grdvAdmin.GetRowHandle(fCollection.IndexOf(c))
        txtTitle.Focus()
    End Sub
End Class

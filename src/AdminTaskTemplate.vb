' Provides an admin screen for editing ItemValueTemplate records in a grid with a detail panel,
' all through one shared Session. Loading fills the grid asynchronously with each template's Tasks
' prefetched. Focusing a row rebinds the detail editors and the task grid to that template. Save
' commits the session, and Cancel deletes unsaved new objects, then reloads changed ones.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Public Class AdminTaskTemplate
    Inherits AdminBase
    ''' <summary>
    ''' Grid data source, rebuilt and disposed on each reload; Cancel scans it for new objects.
    ''' </summary>
    Dim fCollection As XPCollection

    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()
        ' Save and Cancel are usable only while the session holds uncommitted work.
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Session IsNot Nothing Then Session.Dispose()
    End Sub

    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skips data access when the form is hosted in the designer.
        If DesignMode Then Exit Sub
        ReloadCollection()
        SetDetailView()
    End Sub

    Private Sub ReloadCollection()
        grdAdmin.DataSource = Nothing
        ' Detaches the grid before disposing the old collection so it never shows a disposed
        ' source.
        If fCollection IsNot Nothing Then fCollection.Dispose()
        grdAdmin.Hide()
        BelnorexLoading1.Start()
        fCollection = Session.GetCollection(GetType(ItemValueTemplate), Nothing, True, Nothing, False, False)
        fCollection.PreFetch("Tasks")
        ' Runs after loading ends; the grid is shown and the loading indicator stopped even on
        ' failure, but columns are fitted only on success.
        fCollection.LoadAsync(Sub(results, ex)
                                  grdAdmin.Show()
                                  grdAdmin.DataSource = fCollection
                                  BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then
                                      DevExpress.XtraEditors.XtraMessageBox.Show("On Load Error: " + ex.Message)
                                  Else
                                      grdvAdmin.BestFitColumns()
                                  End If
                              End Sub)
        SetupLookupEdit(Of ItemValue.ItemValueLinkTypeEnum)(luLinkType, Nothing, False, False)
        SetupLookupEdit(Of ItemValue.ItemValueLinkTypeEnum)(rluLinkType, Nothing, False, False)
    End Sub


    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Session.CommitChanges()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("On Save Error: " + ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        ' New objects are copied out first, because deleting them while enumerating fCollection
        ' may change it mid-loop.
        Dim nList As List(Of BaseObject) = New List(Of BaseObject)
        For Each obj As BaseObject In fCollection
            If obj.IsNew Then
                nList.Add(obj)
            End If
        Next

        Do While nList.Count <> 0
            Dim obj As BaseObject = nList(0)
            nList.Remove(obj)
            obj.Delete(False)
        Loop
        ' Reverts edits to existing objects by reloading them from the data store.
        Session.ReloadChangedObjects()
    End Sub
    Private Sub grdvAdmin_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdvAdmin.FocusedRowChanged
        SetDetailView()
    End Sub

    Private ReadOnly Property Template As ItemValueTemplate
        Get
            Return TryCast(grdvAdmin.GetFocusedRow(), ItemValueTemplate)
        End Get
    End Property

    Private Sub SetDetailView()
        ' Null when no row is focused, such as an empty grid, which hides the detail layout.
        If Template IsNot Nothing Then
            LayoutControl1.Visible = True
            txtTitle.Bind(Template, ItemValueTemplate.Fields.Title)
            luLinkType.Bind(Template, ItemValueTemplate.Fields.LinkType)
            BelnorexGridProjectTask1.Collection = Template.Tasks
            colTitle.Bind(CType(ItemValueTemplate.Fields.Title, CriteriaOperator))
        Else
            LayoutControl1.Visible = False
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim newTaskTemplate As ItemValueTemplate = New ItemValueTemplate(Session)
        fCollection.Add(newTaskTemplate)
        ' Converts the collection index to a row handle, since view sorting can reorder rows; the
        ' focus change runs SetDetailView before the title editor gets focus.
        grdvAdmin.FocusedRowHandle = grdvAdmin.GetRowHandle(fCollection.IndexOf(newTaskTemplate))
        txtTitle.Focus()
    End Sub
End Class

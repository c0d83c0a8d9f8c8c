' An admin screen that lists vendor service products in a DevExpress grid bound to an XPO
' collection, which is loaded asynchronously from the form's session. Edits are held in the
' session's transaction. Save commits it. Cancel deletes unsaved new rows and then reloads changed
' objects. The Save and Cancel buttons are enabled only while that transaction is open. The grid
' declares one master-detail relation, but every master row reports it as empty.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Data

Imports DevExpress.Utils.DragDrop
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Xpo

Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Data.Extensions
Imports Belnorex.Core.Extensions

Imports DevExpress.Data.Filtering
Imports Belnorex.xUtils
Imports Belnorex.Extensions


Imports Belnorex.Core.Desktop.Extensions

Public Class AdminVendorServiceProducts
#Region "Designer"
    ''' <summary>
    ''' Runs whenever the session's transaction state changes, so both buttons follow InTransaction:
    ''' they turn on with the first pending change and off after a commit or rollback.
    ''' </summary>
    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()
        btnSave.Enabled = Me.Session.InTransaction
        btnCancel.Enabled = Me.Session.InTransaction
    End Sub
#End Region
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only the session is disposed here; the collection built from it is not.
    ''' </summary>
    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If Not Me.Session Is Nothing Then Me.Session.Dispose()
    End Sub
    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Skipping in design mode keeps the designer from querying data.
        If DesignMode Then Return

        ReloadCollection()

        colCode.Bind(VendorServiceProduct.Fields.ProductCode)
        colCategory.Bind(VendorServiceProduct.Fields.Category)
        colGroup.Bind(VendorServiceProduct.Fields.Group)
        colPlanDescription.Bind(VendorServiceProduct.Fields.Title)
        colTerm.Bind(VendorServiceProduct.Fields.Term)
        colTotalSaleCommission.Bind(VendorServiceProduct.Fields.TotalBaseSaleCommission)
        colTotalVendorCommission.Bind(VendorServiceProduct.Fields.TotalBaseVendorCommission)
        colObsolete.Bind(VendorServiceProduct.Fields.IsObsolete)
        colObsoleteOn.Bind(VendorServiceProduct.Fields.ObsoleteOn)
        colCreatedOn.Bind(VendorServiceProduct.Fields.CreatedOn)
        colCreatedBy.Bind(VendorServiceProduct.Fields.CreatedByFullname)
        colImportRef.Bind(VendorServiceProduct.Fields.ImportRef)

    End Sub

#Region "Collections"
    ''' <summary>
    ''' The collection currently shown. Each reload replaces it, and Cancel scans it for new
    ''' objects.
    ''' </summary>
    Dim fCollection As XPCollection

    Private Sub ReloadCollection()
        ' The grid is detached first so it never stays bound to the collection disposed on the
        ' next line.
        gcProduct.DataSource = Nothing

        If Not fCollection Is Nothing Then fCollection.Dispose()

        gcProduct.Hide()
        BelnorexLoading1.Start()

        ' The checked state of btnShowObsolete is read at each reload, so the query follows the
        ' toggle's state at that moment.
        fCollection = Session.GetCollection(GetType(VendorServiceProduct), Nothing, btnShowObsolete.Checked, Nothing, False, False)

        ' The grid is shown again and the loader stopped whether or not loading failed; a failure
        ' is reported in a message box.
        fCollection.LoadAsync(Sub(results, ex)
                                  gcProduct.Show()
                                  BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then XtraMessageBox.Show("On Load Error: " & ex.Message)
                              End Sub)

        ' The grid is bound right away rather than inside the callback; it stays hidden until the
        ' callback shows it again.
        gcProduct.DataSource = fCollection
        gvProduct.BestFitColumns()

    End Sub
#End Region

    Private Sub btnImport_ItemClick(sender As Object, e As ItemClickEventArgs)
    End Sub

    ''' <summary>
    ''' Any cell holding a Color gets a color editor. The column's editor is replaced only when it
    ''' is missing or of another type, so later cells reuse it.
    ''' </summary>
    Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles gvProduct.CustomRowCellEdit
        If Not e.CellValue Is Nothing AndAlso TypeOf (e.CellValue) Is Color Then
            If e.Column.ColumnEdit Is Nothing OrElse Not TypeOf e.Column.ColumnEdit Is RepositoryItemColorEdit Then
                e.Column.ColumnEdit = New RepositoryItemColorEdit
                e.RepositoryItem = e.Column.ColumnEdit
            End If
        End If
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        ' The outer handler covers failures in showing or captioning the wait form. The inner one
        ' reports commit errors, and its Finally closes the wait form even when the commit throws.
        Try
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(frmWaitProgress))
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormCaption("Saving...")
            Try
                Me.Session.CommitChanges()
            Catch Ex As Exception
                XtraMessageBox.Show("On Save Error: " & Ex.Message)
            Finally
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            End Try
        Catch Ex As Exception
            XtraMessageBox.Show("On Save Error: " & Ex.Message)
        End Try

    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCancel.ItemClick
        Dim ListPrevObj As New List(Of BaseObject)

        ' New objects are gathered into a separate list first, because deleting them while
        ' enumerating fCollection could change the collection mid-loop.
        For Each b As BaseObject In fCollection
            If b.IsNew Then
                ListPrevObj.Add(b)
            End If
        Next

        While ListPrevObj.Count <> 0
            Dim o As BaseObject = ListPrevObj(0)
            ListPrevObj.Remove(o)
            o.Delete(False)
        End While

        ' After the new rows are gone, persisted objects with unsaved edits are reloaded to their
        ' stored values.
        Session.ReloadChangedObjects()
    End Sub

#Region "MasterDetail"
    ''' <summary>
    ''' One relation named "Commission" is declared, but MasterRowEmpty marks every row empty and no
    ''' child list is supplied, so no detail view opens.
    ''' </summary>
    Private Sub gvProduct_MasterRowGetRelationCount(sender As Object, e As MasterRowGetRelationCountEventArgs) Handles gvProduct.MasterRowGetRelationCount
        e.RelationCount = 1
    End Sub

    Private Sub gvProduct_MasterRowGetRelationName(sender As Object, e As MasterRowGetRelationNameEventArgs) Handles gvProduct.MasterRowGetRelationName
        e.RelationName = "Commission"
    End Sub

    Private Sub gvProduct_MasterRowEmpty(sender As Object, e As MasterRowEmptyEventArgs) Handles gvProduct.MasterRowEmpty
        gvProduct.GetRow(e.RowHandle)
        e.IsEmpty = True
    End Sub

    Private Sub gvProduct_MasterRowGetChildList(sender As Object, e As MasterRowGetChildListEventArgs) Handles gvProduct.MasterRowGetChildList
        gvProduct.GetRow(e.RowHandle)
        e.ChildList = Nothing
    End Sub
#End Region
End Class

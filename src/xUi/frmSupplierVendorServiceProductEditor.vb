' Lets the user edit vendor service product descriptors for one service type at a time and attach
' products to them, all inside one shared Session. Load fills the service type lookup and sets up
' the flag editor for the UiConfig column. Closing the lookup loads the matching descriptors into
' the grid, and new descriptor or product rows take the selected type. The assign button shows the
' product picker panel, and its close button hides it again. Picked products are added to the
' focused descriptor and stay pending until Save commits them or Cancel drops them.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Namespace xUi
Public Class frmSupplierVendorServiceProductEditor
    Private DescriptorFields As New List(Of OperandProperty)
    Private ProductFields As New List(Of OperandProperty)
    Private CommissionFields As New List(Of OperandProperty)

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Closing the lookup with nothing selected leaves the current grid data unchanged. Otherwise
    ''' only descriptors whose ServiceType equals the selected enum's integer value are loaded.
    ''' </summary>
    Private Sub luServiceType_Closed(sender As Object, e As ClosedEventArgs) Handles luServiceType.Closed
        If luServiceType.EditValue Is Nothing Then Return
        gcMain.ShowBusyOverlay()

        gcMain.DataSource = Session.GetCollection(Of VendorServiceProductDescriptor)(VendorServiceProductDescriptor.Fields.ServiceType = CInt(luServiceType.EditValue).ToOperandValue)
        gcMain.HideBusyOverlay()


    End Sub

    Private Sub gvDescriptor_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles gvDescriptor.InitNewRow
        Dim d = CType(sender, GridView).GetRow(e.RowHandle)

        ' CInt of Nothing gives 0, so a row added before any type is chosen gets the enum value 0.
        CType(d, VendorServiceProductDescriptor).ServiceType = CType(CInt(luServiceType.EditValue), VendorServiceTypeEnum)
    End Sub
    Private Sub gvProduct_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles gvProduct.InitNewRow
        Dim d = CType(sender, GridView).GetRow(e.RowHandle)
        Dim p = CType(d, VendorServiceProduct)
        ' Every new product row gets the Supplier with key 150, plus the service type currently
        ' selected in the lookup.
        p.Supplier = Session.GetObjectByKey(Of Supplier)(150)
        p.ServiceType = CType(CInt(luServiceType.EditValue), VendorServiceTypeEnum)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Session.CommitChanges()

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Session.This.DropChanges()
    End Sub

    Private Sub frmSupplierVendorServiceProductEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupLookupEditAsync(Of VendorServiceTypeEnum)(luServiceType)
        rchkUi.SetFlags(GetType(VendorServiceProductDescriptor.UiConfigEnum))
        colUiConfig.FieldName = "UiConfig"

    End Sub

    Private Sub gvDescriptor_DataSourceChanged(sender As Object, e As EventArgs) Handles gvDescriptor.DataSourceChanged

    End Sub

    Private Sub gvProduct_DataSourceChanged(sender As Object, e As EventArgs) Handles gvProduct.DataSourceChanged

    End Sub

    Private Sub gvCommission_DataSourceChanged(sender As Object, e As EventArgs) Handles gvCommission.DataSourceChanged

    End Sub

    Private Sub BelnorexGridVendorServiceProduct1_CloseButtonClick(sender As Object, e As EventArgs) Handles BelnorexGridVendorServiceProduct1.CloseButtonClick
        lciProduct.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lciProductSplit.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

    End Sub

    ''' <summary>
    ''' Products are attached only when a descriptor row has focus; otherwise only the overlay is
    ''' shown and hidden.
    ''' </summary>
    Private Sub BelnorexGridVendorServiceProduct1_AddProduct(sender As Object, e As AddProductEventArgs) Handles BelnorexGridVendorServiceProduct1.AddProduct
        gcMain.ShowBusyOverlay()
        Dim desc = TryCast(gvDescriptor.GetFocusedRow, VendorServiceProductDescriptor)
        If desc IsNot Nothing Then

            gcMain.SuspendLayout()
            Dim product = Session.GetObjectByKey(Of VendorServiceProduct)(e.ProductID)
            ' The single ProductID is always added, and then any batch IDs are added after it.
            desc.Products.Add(product)

            If e.BatchProductIds IsNot Nothing AndAlso e.BatchProductIds.Length > 0 Then
                ' The batch IDs are loaded in one query through an In filter rather than fetched
                ' one key at a time.
                Dim products = New XPCollection(Of VendorServiceProduct)(Session.This, VendorServiceProduct.Fields.ID.In(e.BatchProductIds.ConvertTo(Of OperandValue)(Function(i) i.ToOperandValue).ToArray))
                desc.Products.AddRange(products)

            End If
            gcMain.ResumeLayout()

        End If
        gcMain.HideBusyOverlay()

    End Sub

    Private Sub btnAssignProduct_Click(sender As Object, e As EventArgs) Handles btnAssignProduct.Click
        lciProduct.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

        lciProductSplit.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
    End Sub

    ''' <summary>
    ''' Save and Cancel are enabled only while the session holds uncommitted changes.
    ''' </summary>
    Protected Overrides Sub SessionTransactionChanged(sender As Object, e As SessionManipulationEventArgs)
        MyBase.SessionTransactionChanged(sender, e)
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    Private Sub frmSupplierVendorServiceProductEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' While changes are pending, closing is refused, so the user must Save or Cancel first.
        If Session.InTransaction Then
            XtraMessageBox.Show("There are currently unsaved changes, please either Cancel or Save changes before closing", "Unsaved Changes")
            e.Cancel = True
        End If

    End Sub

End Class
End Namespace

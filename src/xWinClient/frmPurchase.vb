' Shows one purchase order in a detail form built on a shared base form. The constructor passes
' the record ID and optional open actions to that base. BindControls ties the text boxes, lookups
' and two address controls to PurchaseOrder fields, and SetupLookups fills the lookups
' asynchronously. Purchase reads the base's DetailItem as a PurchaseOrder, and each ItemChanged
' event hands that order's Materials collection to the material grid.
Imports Belnorex.Actions
Imports Belnorex.Data.Objects
Imports Belnorex.Outlook.BelnorexMail
Imports Belnorex.Reports
Imports Belnorex.xUtils

Imports Belnorex.xUi


Namespace xWinClient
Public Class frmPurchase

    ''' <summary>
    ''' Reports PurchaseOrder as the item type, which is the same type the Purchase property casts
    ''' DetailItem to.
    ''' </summary>
    Public Overrides Function DetailItemType() As System.Type
        Return GetType(PurchaseOrder)
    End Function

    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub


#Region "Interface"
    ''' <summary>
    ''' Purchase must be set, or reading Materials throws a NullReferenceException.
    ''' </summary>
    Public Sub RefreshMaterials()

        Purchase.Materials.Reload()

    End Sub
#End Region

#Region "Overrides"
    Protected Overrides Sub BindControls()

        With PurchaseOrder.Fields

            ' All text bindings share the same arguments except CreatedOn, which passes True as
            ' its fifth argument.
            Bind(txtBillToABN, .BillToABN, BindType.Default, Nothing, False, Nothing)
            Bind(txtBillToCompany, .BillToCompany, BindType.Default, Nothing, False, Nothing)
            Bind(txtBillToContact, .BillToContact, BindType.Default, Nothing, False, Nothing)
            Bind(txtBillToEmail, .BillToEMail, BindType.Default, Nothing, False, Nothing)
            Bind(txtBillToFax, .BillToFax, BindType.Default, Nothing, False, Nothing)
            Bind(txtBillToPhone, .BillToPhone, BindType.Default, Nothing, False, Nothing)

            Bind(txtShipToCompany, .ShipToCompany, BindType.Default, Nothing, False, Nothing)
            Bind(txtShipToContact, .ShipToContact, BindType.Default, Nothing, False, Nothing)
            Bind(txtShipToPhone, .ShipToPhone, BindType.Default, Nothing, False, Nothing)

            Bind(txtEtaComment, .EtaComment, BindType.Default, Nothing, False, Nothing)
            Bind(txtCreatedOn, .CreatedOn, BindType.Default, Nothing, True, Nothing)

            ' Lookups pass True in place of BindType.Default.
            Bind(luStatus, .Status, True, Nothing, False, Nothing)
            Bind(luBillTo, .BillTo, True, Nothing, False, Nothing)
            Bind(luShipTo, .ShipTo, True, Nothing, False, Nothing)
            Bind(luSupplier, .Supplier, True, Nothing, False, Nothing)
            Bind(luPaymentType, .PaymentType, True, Nothing, False, Nothing)

            ' This is the second control bound to BillToPhone, after txtBillToPhone.
            Bind(MainContactPhoneTextEdit, .BillToPhone, BindType.Default, Nothing, False, Nothing)

            adrBill.BindObject(Purchase, .BillToAddress1, .BillToAddress2, .BillToSuburb, .BillToState, .BillToPostCode, .EtaComment)
            adrShip.BindObject(Purchase, .ShipToAddress1, .ShipToAddress2, .ShipToSuburb, .ShipToState, .ShipToPostCode, .EtaComment)

        End With

    End Sub

    Protected Overrides Sub SetupLookups()

        SetupLookupEditAsync(Of PurchaseOrderStatus)(luStatus, Nothing, False, False, False)
        SetupLookupEditAsync(Of Dealer)(luBillTo, Nothing, False, False, False)
        SetupLookupEditAsync(Of Dealer)(luShipTo, Nothing, False, False, False)
        SetupLookupEditAsync(Of Supplier)(luSupplier, Nothing, False, False, False)
        SetupLookupEditAsync(Of PurchaseOrderPaymentType)(luPaymentType, Nothing, False, False, False)

    End Sub


    ReadOnly Property Purchase As PurchaseOrder
        Get
            ' CType returns Nothing when no item is loaded, and throws if DetailItem holds another
            ' type.
            Return CType(DetailItem, PurchaseOrder)

        End Get
    End Property

    Private Sub frmPurchase_ItemChanged() Handles MyBase.ItemChanged
        ' The guard keeps the grid unchanged when no order is loaded, because Purchase.Materials
        ' would fail on Nothing.
        If Purchase Is Nothing = False Then
            BelnorexGridMaterial1.Collection = Purchase.Materials
        End If
    End Sub

#End Region

End Class
End Namespace

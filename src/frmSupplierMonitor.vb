' Sets up a monitor form for Supplier records on top of an inherited base form: MonitorType names
' the type to list, SetupDefaultView defines the default grid columns, and FormLoading adds a
' toolbar button that opens a blank supplier detail form.
Imports Belnorex.Security
Imports Belnorex.Data.Objects
Imports Belnorex.Resources
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports DevExpress.XtraBars

Public Class frmSupplierMonitor

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        HeaderColor = Colors.Supplier.Lighter(50)
    End Sub

    Public Overrides Function MonitorType() As System.Type
        Return GetType(Supplier)
    End Function

    Protected Overrides Sub SetupDefaultView()


        With Me.GridCustomisation
            ' Only Company is given a sort order, ascending, so the default view lists suppliers
            ' by company name.
            .AddColumn(Supplier.Fields.Company, DevExpress.Data.ColumnSortOrder.Ascending, 1)
            .AddColumn(Supplier.Fields.Website)
            .AddColumn(Supplier.Fields.ContactBusinessDevelopment.FullName)
            .AddColumn(Supplier.Fields.ContactBusinessDevelopment.PhoneNumber)

        End With
    End Sub


    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        With AddToolbarButton(Of BarButtonItem)(New BarButtonItem)
            .Show("New Supplier")
            ' Ties the button to the supplier modify permission, checked against the form's
            ' Session.
            .SetSecurity(SecuritySystem.Structure.Supplier.Access.Modify, Session)
            AddHandler .ItemClick, Sub() DefaultFormHandler.Handler.OpenDetailForm(Of Supplier)()
        End With
    End Sub
End Class

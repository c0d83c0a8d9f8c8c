' Monitor form that lists DealerBand records in a grid showing code, title, category title and the
' allowable multipliers. The constructor registers two security-gated bar buttons. "New Band"
' opens an empty DealerBand detail form. "Edit Band Categories" slides out a flyout panel
' stretched to the form's height, and the category editor's close button hides that panel again.
Imports DevExpress.XtraBars
Imports Belnorex.Data.Objects
Imports Belnorex.Security
Imports Belnorex.xUi

Namespace xWinClient
Public Class frmDealerBandMonitor

    Sub New()
        MyBase.New()
        InitializeComponent()


        AddMainButton(btnNewBand)
        AddToolbarButton(btnNewBand)
        AddToolbarButton(btnEditCategory)
        btnEditCategory.SetSecurity(SecuritySystem.Structure.Administration.ConfigureAccess.Dealer.BandCategory, Me.Session)
        btnEditCategory.Show("Edit Band Categories")

        AddHandler btnEditCategory.ItemClick, Sub(o, e)
                                                  ' The minimum height is reset to the current client
                                                  ' height on every click, so the flyout fills the
                                                  ' form's full height even after the form has been
                                                  ' resized.
                                                  Me.FlyoutPanel1.MinimumSize = New System.Drawing.Size(0, ClientSize.Height)
                                                  Me.FlyoutPanel1.ShowPopup()
                                              End Sub

        btnNewBand.SetSecurity(SecuritySystem.Structure.Dealer.Access.Modify, Me.Session)
        btnNewBand.Show("New Band", Belnorex.Resources.Images.Account16)

        ' btnNewBand is not declared WithEvents, so its click is wired here with AddHandler rather
        ' than a Handles clause.
        AddHandler btnNewBand.ItemClick, AddressOf btnNewBand_ItemClick
    End Sub

#Region "Overrides"

    Public Overrides Function MonitorType() As Type
        Return GetType(DealerBand)
    End Function

    Protected Overrides Sub SetupDefaultView()
        MyBase.SetupDefaultView()
        GridCustomisation.AddColumn(DealerBand.Fields.Code)
        GridCustomisation.AddColumn(DealerBand.Fields.Title)
        GridCustomisation.AddColumn(DealerBand.Fields.Category.Title)
        GridCustomisation.AddColumn(DealerBand.Fields.MultipliersAllowableData)
    End Sub


#End Region


    Private btnNewBand As BelnorexBarItem(Of BarButtonItem)
    Private btnEditCategory As BelnorexBarItem(Of BarButtonItem)

#Region "Buttons"

    Private Sub btnNewBand_ItemClick(sender As Object, e As ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenDetailForm(Of DealerBand)()
    End Sub
    Private Sub btnCloseCategoryEditor_Click(sender As Object, e As EventArgs) Handles btnCloseCategoryEditor.Click
        Me.FlyoutPanel1.HidePopup()
    End Sub

#End Region


End Class
End Namespace

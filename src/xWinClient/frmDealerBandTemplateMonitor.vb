' Monitor form for DealerBandTemplate records. It hands its own grid gcMain to the base monitor
' and shows each template's title, group and number of assignments. One security-gated "New
' Template" button opens an empty template detail form.
Imports DevExpress.Charts.Model
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Objects
Imports Belnorex.Resources
Imports Belnorex.Security
Imports Belnorex.xUi

Namespace xWinClient
Public Class frmDealerBandTemplateMonitor

    Private WithEvents btnNewTemplate As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Passes gcMain to the base monitor so that its grid customisation and column setup act on
        ' this form's grid.
        GridControl = gcMain

        AddMainButton(btnNewTemplate)
        AddToolbarButton(btnNewTemplate)
        btnNewTemplate.SetSecurity(SecuritySystem.Structure.Dealer.Access.Modify, Me.Session)
        btnNewTemplate.Show("New Template", Belnorex.Resources.Images.AccountsSvg)


        Me.Text = "Dealer Band Template Monitor"
        IconSvg = Belnorex.Resources.Images.MultiplierSvg.AddOverlay(Resources.OverlayTypeEnum.Plus)
    End Sub

    Protected Overrides Sub SetupDefaultView()
        MyBase.SetupDefaultView()
        GridCustomisation.AddColumn(DealerBandTemplate.Fields.Title)
        GridCustomisation.AddColumn(DealerBandTemplate.Fields.Group)
        ' Counts each template's Assignments collection into a column titled "Assignments"; the
        ' skipped third argument keeps its default value.
        GridCustomisation.AddColumnAggregate("Assignments", DealerBandTemplate.Fields.Assignments, , DevExpress.Data.Filtering.Aggregate.Count)
    End Sub

    Private Sub btnNewTemplate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewTemplate.ItemClick
        DefaultFormHandler.Handler.OpenDetailForm(Of DealerBandTemplate)()
    End Sub

    Public Overrides Function MonitorType() As Type
        Return GetType(DealerBandTemplate)
    End Function
End Class
End Namespace

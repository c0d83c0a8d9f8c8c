' Shows one project record for editing: its fields are bound to editors, and grids show its sales,
' notes and tasks. When the detail item changes, the grids are pointed at the project's
' collections. A change handler is then attached so the primary sale's notes and attachments
' follow the project's PrimarySale property. Sales are linked through a popup panel: a typed sale
' ID is checked against the sales already linked, loaded through the session and added, and it
' becomes primary if it is the first sale. Double-clicking a sale row opens that sale in its own
' detail form.
Imports DevExpress.Xpo
Imports Belnorex.Actions
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Public Class frmProject
    Inherits BaseDetailForm

    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        InitializeComponent()
        ' The header colour is the shared project colour, passed through Lighter with 50.
        HeaderColor = Resources.Colors.Project.Lighter(50)
    End Sub
    ''' <summary>
    ''' All three user lookups use the same User source and the same options, so they offer the same
    ''' list.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        SetupLookupEditAsync(Of User)(luAssignedTo, Nothing, False, False, False)
        SetupLookupEditAsync(Of User)(luElteraProjectManager, Nothing, False, False, False)
        SetupLookupEditAsync(Of User)(luDealerContact, Nothing, False, False, False)

    End Sub
    Protected Overrides Sub BindControls()
        ' When Project is Nothing, the null-conditional gives Nothing and If falls back to False.
        ' Only the title and the three user lookups get projectIsReadOnly in the fifth argument.
        ' The other bindings pass a fixed value there: True for the site, False for the rest.
        Dim projectIsReadOnly As Boolean = If(Project?.IsReadOnly(), False)
        Bind(txtTitle, Project.Fields.Title, BindType.Text, Nothing, projectIsReadOnly, Nothing)

        Bind(luAssignedTo, Project.Fields.AssignedProjectManager, True, Nothing, projectIsReadOnly, Nothing)
        Bind(luElteraProjectManager, Project.Fields.AssignedElteraProjectManager, True, Nothing, projectIsReadOnly, Nothing)
        Bind(luDealerContact, Project.Fields.AssignedDealerContact, True, Nothing, projectIsReadOnly, Nothing)
        Bind(ButtonEdit1, Project.Fields.PrimarySale, BindType.Lookup, Nothing, False, Nothing)
        Bind(ButtonEdit2, Project.Fields.PrimaryDealer, BindType.Lookup, Nothing, False, Nothing)
        Bind(CtlMain1, Project.Fields.PrimarySite, BindType.Lookup, Nothing, True, Nothing)

        Bind(lblCompletedBy, Project.Fields.CompletedBy, BindType.Lookup, Nothing, False, Nothing)
        Bind(lblCompletedOn, Project.Fields.CompletedOn, BindType.Text, Nothing, False, Nothing)
        Bind(chkIsCompleted, Project.Fields.IsCompleted, BindType.Text, Nothing, False, Nothing)
        Bind(dteCommencement, Project.Fields.CommencementDate, BindType.Text, Nothing, False, Nothing)
        Bind(dteCompletionEta, Project.Fields.EstimatedCompletionDate, BindType.Text, Nothing, False, Nothing)

        ' Several columns bind through related objects (Dealer, Client, Category, Status). These
        ' are the same paths that frmProject_ItemChanged passes to EnsureDisplayable.
        colSaleID.Bind(Sale.Fields.ID, BindType.Text)
        colSaleDealer.Bind(Sale.Fields.Dealer.TradingName, BindType.Text)
        colSaleSite.Bind(Sale.Fields.Client.TradingName, BindType.Text)
        colSaleType.Bind(Sale.Fields.Category.Title, BindType.Text)
        colSaleStatus.Bind(Sale.Fields.Status.Title, BindType.Text)
        colSaleSiteAddress.Bind(Sale.Fields.Client.Address, BindType.Text)
        colMaxim.Bind(Sale.Fields.MaximReference, BindType.Text)
    End Sub

    ''' <summary>
    ''' Typed view of the base form's DetailItem, and setting it replaces DetailItem.
    ''' </summary>
    Public Property Project As Data.Objects.Project
        Get
            Return DetailItem
        End Get
        Set(ByVal value As Data.Objects.Project)
            DetailItem = value
        End Set
    End Property

    ''' <summary>
    ''' Tells the base form which persistent type this form edits.
    ''' </summary>
    Public Overrides Function DetailItemType() As Type
        Return GetType(Data.Objects.Project)
    End Function

    Private Sub frmProject_ItemChanged() Handles Me.ItemChanged
        ' Nothing is changed while no item is loaded, so the grids keep their previous sources.
        If DetailItem IsNot Nothing Then
            gcSales.DataSource = Project.Sales
            grdNote.Collection = Project.Notes
            BelnorexGridProjectTask1.Collection = Project.Tasks
            ExtensionModule.EnsureDisplayable(Project.Sales, Sale.Fields.Dealer.TradingName, Sale.Fields.Client.TradingName, Sale.Fields.Category.Title, Sale.Fields.Status.Title, Sale.Fields.Client.Address)

            ' The sale note and attachment grids are set only when a primary sale exists.
            If Project.PrimarySale IsNot Nothing Then
                BelnorexGridNote1.Collection = Project.PrimarySale.Notes
                gridSaleAttachment.DetailItem = Project.PrimarySale
            End If

            ' Listens for project changes so that a later change of PrimarySale refreshes the two
            ' sale grids.
            AddHandler Project.Changed, AddressOf Project_PropertyChanged
        End If
    End Sub

    Private Sub Project_PropertyChanged(sender As Object, e As ObjectChangeEventArgs)
        ' Acts only on PrimarySale changes of the current project and ignores other objects and
        ' properties.
        If e.Object Is Project AndAlso e.PropertyName = "PrimarySale" Then
            BelnorexGridNote1.Collection = Project.PrimarySale.Notes
            gridSaleAttachment.DetailItem = Project.PrimarySale
        End If
    End Sub

    Private Sub btnsLinkAccept_ButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles btnsLinkAccept.ButtonClick
        ' Buttons are told apart by caption text, so renaming a caption stops its branch from
        ' running.
        If e.Button.Properties.Caption = "OK" Then
            If String.IsNullOrEmpty(txtLinkSale.EditValue) Then
                txtLinkSale.Focus()
                txtLinkSale.SelectAll()
            End If

            ' TryParse writes 0 when the text is not an integer, and the saleID > 0 test then
            ' skips it. For example, "abc" becomes 0 and is ignored, while "125" is looked up.
            Dim saleID As Integer = -1
            Integer.TryParse(txtLinkSale.EditValue, saleID)

            If saleID > 0 Then
                ' If the sale is already linked, the method returns early, so the popup stays open
                ' with the text selected for correction.
                For Each linkedSale In Project.Sales
                    If linkedSale.ID = saleID Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Sale already added")
                        txtLinkSale.Focus()
                        txtLinkSale.SelectAll()
                        Return
                    End If
                Next

                ' The sale is looked up in this form's session, and an unknown ID adds nothing.
                Dim newSale = Session.GetObjectByKey(Of Sale)(saleID)
                If newSale IsNot Nothing Then
                    Project.Sales.Add(newSale)
                    ' Only the first linked sale becomes primary automatically; later ones need
                    ' Make Primary.
                    If Project.Sales.Count = 1 Then
                        Project.PrimarySale = newSale
                    End If
                End If
            End If
            ' Every OK that gets past the duplicate check clears the input, whether or not a sale
            ' was added.
            txtLinkSale.EditValue = ""

            ' With Pin checked, the popup stays open so several IDs can be entered in a row.
            If btnsLinkAccept.Buttons("Pin").IsChecked Then
                txtLinkSale.Focus()
            Else
                pnlSaleLink.HidePopup()
            End If
        ElseIf e.Button.Properties.Caption = "Close" Then
            pnlSaleLink.HidePopup()
        End If
    End Sub

    Private Sub btnsSaleLink_ButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles btnsSaleLink.ButtonClick
        If e.Button.Properties.Caption = "Link Sale" Then
            pnlSaleLink.ShowPopup()
        ElseIf e.Button.Properties.Caption = "Unlink Sale" Then
            ' When no Sale row is focused, TryCast yields Nothing and nothing is removed.
            Dim focusedSale As Sale = TryCast(gvSales.GetFocusedRow, Sale)
            If focusedSale IsNot Nothing Then
                Project.Sales.Remove(focusedSale)
            End If
        ElseIf e.Button.Properties.Caption = "Make Primary" Then
            Dim focusedSale As Sale = TryCast(gvSales.GetFocusedRow, Sale)
            If focusedSale IsNot Nothing Then
                Project.PrimarySale = focusedSale
                ' Right after PrimarySale is set, the first binding of ButtonEdit2 (PrimaryDealer)
                ' re-reads its value from the project.
                ButtonEdit2.BindingManager.Bindings(0).ReadValue()
            End If
        End If
    End Sub

    Private Sub gvSales_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvSales.FocusedRowChanged
        ' Both row actions are enabled only while a row is focused.
        btnsSaleLink.Buttons("Make Primary").Properties.Enabled = gvSales.GetFocusedRow IsNot Nothing
        btnsSaleLink.Buttons("Unlink Sale").Properties.Enabled = gvSales.GetFocusedRow IsNot Nothing
    End Sub

    Private Sub gcSales_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles gcSales.MouseDoubleClick
        Dim focusedSale As Sale = TryCast(gvSales.GetFocusedRow, Sale)
        If focusedSale IsNot Nothing Then
            ' Opens the focused sale by ID through the shared form handler.
            xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(focusedSale.ID, Nothing)
        End If
    End Sub

    Private Sub btnsLinkAccept_Click(sender As Object, e As EventArgs) Handles btnsLinkAccept.Click

    End Sub
End Class

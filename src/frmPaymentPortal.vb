' A Windows form that lists supplier commission payments in a grid, filtered by status through a
' row of toggle buttons. At load the form adds the buttons to the grid's bar and wires them: the
' status buttons run one click handler that keeps the All button consistent with the others, and
' Refresh loads data. On Refresh, GetCriteria turns the button states into a status filter, and
' LoadPaymentRunData builds an XPView from that filter and the grid's columns, loads it on a
' worker thread and binds it to the grid. Button states are read only when Refresh is pressed, so
' toggling a filter changes nothing until then.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports System.Threading.Tasks

Public Class frmPaymentPortal
#Region "Constructor"

    ''' <summary>
    ''' Sets the form icon after the designer controls exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.        
        Me.IconPNG = Belnorex.Resources.Images.Account16

    End Sub

#End Region

#Region "BaseForm Implementation"

    ''' <summary>
    ''' Returns the security item the base form checks for access to this form.
    ''' </summary>
    Public Overrides Function GetFormSecurityItem() As SecurityItem
        Return SecuritySystem.Structure.SupplierCommissionPayment.PaymentPortal
    End Function


    ''' <summary>
    ''' Bar buttons live as fields because the click handler and GetCriteria read their Down state
    ''' after Load has run.
    ''' </summary>
    Dim btnShowAll As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowUnassigned As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowAssigned As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowReadyToRelease As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowInternalQueried As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowDealerQueried As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowReleased As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowWithheld As New BelnorexBarItem(Of BarButtonItem)
    Dim btnShowDirectPayment As New BelnorexBarItem(Of BarButtonItem)
    Dim btnRefresh As New BelnorexBarItem(Of BarButtonItem)

    Private Sub frmPaymentPortal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        gridSupplier.DataType = GetType(SupplierCommissionPayment)

        ' Form name plus grid name keeps this grid's saved layout apart from other forms that use
        ' the same grid control.
        gridSupplier.CustomisationKey = Me.Name & gridSupplier.Name

        ' The order of these AddItem calls sets the order of the buttons on the bar.
        gridSupplier.Bar.AddItem(btnRefresh)
        gridSupplier.Bar.AddItem(btnShowAll)
        gridSupplier.Bar.AddItem(btnShowUnassigned)
        gridSupplier.Bar.AddItem(btnShowAssigned)
        gridSupplier.Bar.AddItem(btnShowWithheld)
        gridSupplier.Bar.AddItem(btnShowInternalQueried)
        gridSupplier.Bar.AddItem(btnShowDealerQueried)
        gridSupplier.Bar.AddItem(btnShowReadyToRelease)
        gridSupplier.Bar.AddItem(btnShowReleased)
        gridSupplier.Bar.AddItem(btnShowDirectPayment)

        btnRefresh.Show("Refresh", Belnorex.Resources.Images.RefreshSvg)

        btnShowAll.Show("All")
        ' Check style lets each button stay pressed, so several statuses can be selected together.
        btnShowAll.Item.ButtonStyle = BarButtonStyle.Check

        btnShowUnassigned.Show("Unassigned")
        btnShowUnassigned.Item.ButtonStyle = BarButtonStyle.Check

        btnShowAssigned.Show("Assigned")
        btnShowAssigned.Item.ButtonStyle = BarButtonStyle.Check

        btnShowWithheld.Show("Withheld")
        btnShowWithheld.Item.ButtonStyle = BarButtonStyle.Check

        btnShowInternalQueried.Show("Internal Queried")
        btnShowInternalQueried.Item.ButtonStyle = BarButtonStyle.Check

        btnShowDealerQueried.Show("Dealer Queried")
        btnShowDealerQueried.Item.ButtonStyle = BarButtonStyle.Check

        btnShowReadyToRelease.Show("Ready To Release")
        btnShowReadyToRelease.Item.ButtonStyle = BarButtonStyle.Check

        btnShowReleased.Show("Released")
        btnShowReleased.Item.ButtonStyle = BarButtonStyle.Check

        btnShowDirectPayment.Show("Direct Payment")
        btnShowDirectPayment.Item.ButtonStyle = BarButtonStyle.Check

        ' Refresh is the only button that loads data; the status buttons change only their own
        ' Down state.
        AddHandler btnRefresh.ItemClick, Sub(o, a) Me.LoadPaymentRunData()

        AddHandler btnShowAll.ItemClick, AddressOf btnShow_ItemClick

        AddHandler btnShowUnassigned.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowAssigned.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowWithheld.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowInternalQueried.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowDealerQueried.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowReadyToRelease.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowReleased.ItemClick, AddressOf btnShow_ItemClick
        AddHandler btnShowDirectPayment.ItemClick, AddressOf btnShow_ItemClick

        ' Setting Down here does not go through btnShow_ItemClick, so All stays up and the first
        ' Refresh filters on the Unassigned status alone.
        btnShowUnassigned.Item.Down = True

    End Sub

    ''' <summary>
    ''' Keeps the All button in step with the eight status buttons, which are listed below without
    ''' All itself.
    ''' </summary>
    Private Sub btnShow_ItemClick(sender As Object, e As ItemClickEventArgs)

        Dim lstButtons As New List(Of BarButtonItem)

        lstButtons.Add(btnShowAssigned)
        lstButtons.Add(btnShowDealerQueried)
        lstButtons.Add(btnShowUnassigned)
        lstButtons.Add(btnShowWithheld)
        lstButtons.Add(btnShowInternalQueried)
        lstButtons.Add(btnShowReadyToRelease)
        lstButtons.Add(btnShowReleased)
        lstButtons.Add(btnShowDirectPayment)

        ' Pressing All down presses every status button; releasing All does not release them.
        If e.Item Is btnShowAll.Item AndAlso btnShowAll.Item.Down Then
            For Each Btn As BarButtonItem In lstButtons
                Btn.Down = True
            Next
        End If

        Dim bNone As Boolean = True
        Dim bAll As Boolean = True

        For Each Btn As BarButtonItem In lstButtons
            If Btn.Down Then
                bNone = False
            Else
                bAll = False
            End If
        Next
        ' All is forced down when every status button or no status button is down, so it cannot be
        ' released by clicking it while all eight are down. For example, with only Assigned and
        ' Withheld down, All is set up.
        If bNone Or bAll Then
            btnShowAll.Item.Down = True
        Else
            btnShowAll.Item.Down = False
        End If

    End Sub


    ''' <summary>
    ''' Builds the grid filter from the button states, or Nothing, meaning no filter, when All is
    ''' down or no status button is down.
    ''' </summary>
    Public Function GetCriteria() As CriteriaOperator

        Dim criteria As CriteriaOperator = Nothing

        Dim lst As New List(Of Integer)

        ' Each pressed button adds the status value it maps to; for example Assigned and Released
        ' down give Status In (10, 50).
        If Not btnShowAll.Item.Down Then
            If btnShowAssigned.Item.Down Then
                lst.Add(10)
            End If
            If btnShowDealerQueried.Item.Down Then
                lst.Add(31)
            End If
            If btnShowUnassigned.Item.Down Then
                lst.Add(0)
            End If
            If btnShowWithheld.Item.Down Then
                lst.Add(40)
            End If
            If btnShowInternalQueried.Item.Down Then
                lst.Add(30)
            End If
            If btnShowReadyToRelease.Item.Down Then
                lst.Add(20)
            End If
            If btnShowReleased.Item.Down Then
                lst.Add(50)
            End If
            If btnShowDirectPayment.Item.Down Then
                lst.Add(90)
            End If

            If lst.Count > 0 Then
                ' The In filter is joined to the existing criteria with And.
                criteria = criteria.AddWith(New InOperator(SupplierCommissionPayment.Fields.Status, lst.Select(Function(i) i.ToOperandValue)), GroupOperatorType.And)
            End If
        End If

        Return criteria

    End Function

#End Region


#Region "GridSupplier"

    Private Sub gridSupplier_CustomGridViewCustomisation(sender As Object, e As CustomGridViewCustomisationInfoEventArgs) Handles gridSupplier.CustomGridViewCustomisation

    End Sub

    Private Sub gridSupplier_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridSupplier.RowDoubleClick


    End Sub

#End Region

#Region "GridView Save"

    Private Sub gridSupplier_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gridSupplier.PopupMenuShowing

    End Sub

#End Region

#Region "GridView Default View"

    ''' <summary>
    ''' Builds the default column set when the grid has no saved layout.
    ''' </summary>
    Private Sub gridSupplier_LoadDefaultView(sender As Object, e As EventArgs) Handles gridSupplier.LoadDefaultView

        With gridSupplier.Info

            .AddColumn(SupplierCommissionPayment.Fields.UniqueID)
            .AddColumn(SupplierCommissionPayment.Fields.Status)
            .AddColumn(SupplierCommissionPayment.Fields.SaleId)
            .AddColumn(SupplierCommissionPayment.Fields.SalePrimaryDealer)
            .AddColumn(SupplierCommissionPayment.Fields.AssignedDealer.TradingName)
            .AddColumn(SupplierCommissionPayment.Fields.Quantity)
            .AddColumn(SupplierCommissionPayment.Fields.BaseREM)
            .AddColumn(SupplierCommissionPayment.Fields.Multiplier)
            .AddColumn(SupplierCommissionPayment.Fields.PaymentPercentage)
            .AddColumn(SupplierCommissionPayment.Fields.CommissionPayable)

        End With

    End Sub

#End Region

#Region "Buttons"


    ''' <summary>
    ''' Data is fetched only from the Refresh button. GetCriteria and the grid columns are read
    ''' on the calling thread before the Task.Run.
    ''' </summary>
    Private Async Sub LoadPaymentRunData()

        Me.gridSupplier.ShowBusyOverlay

        Try
                Dim view As XPView
                Dim criteria As CriteriaOperator

                ' The filter and the column list are read here, before the worker task starts.
                criteria = GetCriteria()

                view = Session.GetView(Of SupplierCommissionPayment)(criteria)

                ' Name of the key property of the payment class, used so every row in the view
                ' carries its key.
                Dim strUnique As String = Session.This.GetClassInfo(Of SupplierCommissionPayment).KeyProperty.Name
                Dim bPrimaryKey As Boolean = False

                ' Only the columns chosen below become view properties, so the query fetches only
                ' what the grid shows or groups by.
                For Each col As GridColumn In gridSupplier.GridView.Columns
                    ' And binds tighter than Or here. A column is taken if it is visible and bound
                    ' with a field name, Tag or expression, or if it is the key column, or if it
                    ' is hidden but grouped, so grouping still works.
                    If (col.UnboundType = DevExpress.Data.UnboundColumnType.Bound And
                        (col.FieldName <> "" Or col.Tag IsNot Nothing Or Not String.IsNullOrEmpty(col.UnboundExpression)) And
                        col.VisibleIndex >= 0) Or
                        col.FieldName = strUnique Or
                        col.VisibleIndex = -1 And
                        col.GroupIndex >= 0 Then

                        If col.FieldName = strUnique Then
                            bPrimaryKey = True
                        End If

                        ' A criteria Tag becomes a computed property named after the column.
                        If TypeOf col.Tag Is CriteriaOperator Then

                            view.Properties.Add(New ViewProperty(col.Name, SortDirection.None, DirectCast(col.Tag, CriteriaOperator), False, True))
                            ' The column is rebound to that property name so its values are found
                            ' in the view.
                            col.FieldName = col.Name

                        ElseIf Not String.IsNullOrEmpty(col.UnboundExpression) Then

                            ' An unbound expression is parsed and evaluated in the query under the
                            ' column's field name.
                            view.Properties.Add(New ViewProperty(col.FieldName, SortDirection.None, CriteriaOperator.Parse(col.UnboundExpression), False, True))

                        Else
                            ' Plain columns read their field directly.
                            view.Properties.Add(New ViewProperty(col.FieldName, SortDirection.None, New OperandProperty(col.FieldName), False, True))

                        End If

                    End If
                Next

                ' The key is added when no grid column holds it.
                If Not bPrimaryKey Then
                    view.AddProperty(strUnique)
                End If

        ' Reading Count on the worker thread makes the view fetch its rows there instead of when
        ' the grid binds on the UI thread.
        Dim iQuery As Task(Of DevExpress.Xpo.XPView) = Task.Run(Of DevExpress.Xpo.XPView)(
            Function()
                Dim iCount As Integer = view.Count

                Return view
            End Function
        )

        ' After the Await the code is back on the UI thread, so the grid is assigned there.
        Me.gridSupplier.Collection = Await iQuery
        Catch ex As Exception
            ' Any failure while building or loading the view is shown to the user, and the grid
            ' keeps its previous collection.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message)
        Finally
            ' The overlay is hidden on both success and failure.
            Me.gridSupplier.HideBusyOverlay
        End Try

    End Sub

#End Region


End Class

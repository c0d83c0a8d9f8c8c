' A grid monitor lists Material rows that still need purchasing. A row must be tied to a sold
' sale, a sold contract, a sold contract phone or a job, must have no purchase order and no
' vendor, and must not be fully allocated. GetCriteria supplies the filter and SetupDefaultView
' binds the columns, while the unbound Link, Link Status and select columns are filled in
' CustomUnboundColumnData. Ticking the select column keeps ViewRecords in SelectedItems, which is
' emptied before each load. The three toolbar buttons wired at Load act only on that list: add to
' a new purchase order, add to an existing one, or take from stock.
Imports Belnorex.Data.Objects
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports Belnorex.Data
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.Data
Imports System.Windows.Forms
Imports pririVel.Core.Desktop
Imports pririVel.Core.Setting
Imports Belnorex.Extensions
Imports Belnorex.xUi

Public Class frmPartsRequestedMonitor
    Inherits BaseMonitor

    ''' <summary>
    ''' Rows ticked in colSelect. Membership is tested with Contains on the ViewRecord itself, and
    ''' the list is cleared before every load so ticks never outlive the rows they were made on.
    ''' </summary>
    Dim SelectedItems As New List(Of ViewRecord)

    ''' <summary>
    ''' Toolbar buttons placed and given their click handlers in the Load handler.
    ''' </summary>
    Private btnOpenPO As BelnorexBarItem(Of BarButtonItem)
    Private btnNewPO As New BelnorexBarItem(Of BarButtonItem)
    Private btnSetStock As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' The base monitor lists objects of this persistent type.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Material)
    End Function

    ''' <summary>
    ''' Builds one criteria tree by chaining AddWith from Nothing. For example, a material with
    ''' Job.ID 12, no PurchaseOrder, Quantity 5, QuantityAllocated 3 and no Vendor is listed, but
    ''' the same material with QuantityAllocated 5 is not.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of DevExpress.Data.Filtering.CriteriaOperator)
        Dim Result As Filtering.CriteriaOperator = Nothing

        ' Must be sold, must be for a job, or contract
        Dim WithSubCriteria As Filtering.CriteriaOperator = Nothing

        ' The four link tests are or-ed into their own group, so one true test is enough; the
        ' group is then and-ed as a whole so the later conditions apply to every branch.
        WithSubCriteria = WithSubCriteria.AddWith(Material.Fields.Sale.Status.IsSold = True, Filtering.GroupOperatorType.Or)
        WithSubCriteria = WithSubCriteria.AddWith(Material.Fields.MobileContract.Sale.Status.IsSold = True, Filtering.GroupOperatorType.Or)
        WithSubCriteria = WithSubCriteria.AddWith(Material.Fields.MobileContractPhone.Sale.Status.IsSold = True, Filtering.GroupOperatorType.Or)
        WithSubCriteria = WithSubCriteria.AddWith(Material.Fields.Job.ID > 0, Filtering.GroupOperatorType.Or)

        Result = Result.AddWith(WithSubCriteria, Filtering.GroupOperatorType.And)

        ' Must be unallocated
        Result = Result.AddWith(Material.Fields.PurchaseOrder.IsNull, Filtering.GroupOperatorType.And)
        ' Rows whose whole quantity is already allocated are excluded.
        Result = Result.AddWith((Material.Fields.Quantity = Material.Fields.QuantityAllocated).Not(), Filtering.GroupOperatorType.And)

        ' Only self approved parts
        Result = Result.AddWith(Material.Fields.Vendor.IsNull, Filtering.GroupOperatorType.And)

        Return Result
    End Function

    ''' <summary>
    ''' Overridden with an empty body, so the base popup handling does not run for this grid.
    ''' </summary>
    Protected Overrides Sub OnPopupMenuShowing(ByVal Senders As Object, ByVal e As PopupMenuShowingEventArgs)
    End Sub

    ''' <summary>
    ''' The sale, job, contract and contract phone IDs and status titles have no bound column. They
    ''' are added so the view carries the values that the unbound Link and Link Status columns read.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()
        ' Setup required fields
        RequiredFields.Add(Material.Fields.Sale.ID)
        RequiredFields.Add(Material.Fields.Sale.Status.Title)

        RequiredFields.Add(Material.Fields.Job.ID)
        RequiredFields.Add(Material.Fields.Job.Status.Title)

        RequiredFields.Add(Material.Fields.MobileContractPhone.ID)
        RequiredFields.Add(Material.Fields.MobileContractPhone.Sale.ID)
        RequiredFields.Add(Material.Fields.MobileContractPhone.Sale.Status.Title)

        RequiredFields.Add(Material.Fields.MobileContract.ID)
        RequiredFields.Add(Material.Fields.MobileContract.Sale.ID)
        RequiredFields.Add(Material.Fields.MobileContract.Sale.Status.Title)

        ' Link Link Status are custom columns

        ' Code
        With colCode
            .Bind(Material.Fields.Part.Code, xUtils.BindType.Default)
        End With

        ' Description
        With colDescription
            .Bind(Material.Fields.Description, xUtils.BindType.Default)
        End With

        ' Quantity
        With colQuantity
            .Bind(Material.Fields.Quantity, xUtils.BindType.Default)
        End With

        ' Comment
        With colComment
            .Bind(Material.Fields.Comment, xUtils.BindType.Default)
        End With

        ' PreferredSupplier
        With colPreferredSupplier
            .Bind(Material.Fields.Part.Supplier.Company, xUtils.BindType.Default)
        End With
    End Sub

    ''' <summary>
    ''' The base load preparation runs first, then the selection is dropped so it cannot point at
    ''' rows from the previous load.
    ''' </summary>
    Protected Overrides Sub OnBeforeLoadData()
        MyBase.OnBeforeLoadData()
        SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Opening a row does nothing on this monitor.
    ''' </summary>
    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
    End Sub


    ''' <summary>
    ''' The row comes from the XPView data source by ListSourceRowIndex. With no source, every
    ''' unbound cell shows an empty string.
    ''' </summary>
    Private Sub grdvPart_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles grdvPart.CustomUnboundColumnData
        Dim Record As ViewRecord = Nothing

        If Not (grdPart.DataSource Is Nothing) Then
            Record = DirectCast(grdPart.DataSource, XPView)(e.ListSourceRowIndex)
        End If

        If Record Is Nothing Then
            e.Value = ""
            Return
        End If

        ' The first non-null link wins, in the order direct sale, contract phone, contract, job.
        ' For example, a sale ID of 42 gives "S42", a contract phone 7 on sale 42 gives "S42
        ' (C7)", and job 12 gives "J12". With no link, e.Value is left as it came.
        If e.Column Is colLink Then
            If e.IsGetData Then
                If Not Record(Material.Fields.Sale.ID) Is Nothing Then
                    e.Value = "S" & Record(Material.Fields.Sale.ID)
                ElseIf Not Record(Material.Fields.MobileContractPhone.ID) Is Nothing Then
                    e.Value = "S" & Record(Material.Fields.MobileContractPhone.Sale.ID) & " (C" & Record(Material.Fields.MobileContractPhone.ID) & ")"
                ElseIf Not Record(Material.Fields.MobileContract.ID) Is Nothing Then
                    e.Value = "S" & Record(Material.Fields.MobileContract.Sale.ID) & " (C" & Record(Material.Fields.MobileContract.ID) & ")"
                ElseIf Not Record(Material.Fields.Job.ID) Is Nothing Then
                    e.Value = "J" & Record(Material.Fields.Job.ID)
                End If
            End If
        ElseIf e.Column Is colLinkStatus Then
            If e.IsGetData Then
                If Not Record(Material.Fields.Sale.ID) Is Nothing Then
                    e.Value = Record(Material.Fields.Sale.Status.Title)
                ElseIf Not Record(Material.Fields.MobileContractPhone.Sale.ID) Is Nothing Then
                    e.Value = Record(Material.Fields.MobileContractPhone.Sale.Status.Title)
                ElseIf Not Record(Material.Fields.MobileContract.Sale.ID) Is Nothing Then
                    e.Value = Record(Material.Fields.MobileContract.Sale.Status.Title)
                ElseIf Not Record(Material.Fields.Job.ID) Is Nothing Then
                    e.Value = Record(Material.Fields.Job.Status.Title)
                End If
            End If
        ElseIf e.Column Is colSelect Then
            ' Reading returns whether the row is in SelectedItems. Writing adds or removes the
            ' row, and the Contains checks keep the list free of duplicates.
            If e.IsGetData Then
                e.Value = SelectedItems.Contains(Record)
            ElseIf e.IsSetData Then
                If CBool(e.Value) Then
                    If Not SelectedItems.Contains(Record) Then
                        SelectedItems.Add(Record)
                    End If
                Else
                    If SelectedItems.Contains(Record) Then
                        SelectedItems.Remove(Record)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmPartsRequestedMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Builds a new purchase order in the monitor's session from every selected material,
        ' looked up by key, then saves it and offers to open it by its ID.
        AddHandler btnNewPO.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                           If IsSelectedItems() Then

                                               Dim Order As New PurchaseOrder(Session)
                                               For Each Record As ViewRecord In SelectedItems
                                                   Order.Materials.Add(Session.GetObjectByKey(Of Material)(Record(Material.Fields.ID)))
                                               Next

                                               Order.Save(True, False, False)

                                               If XtraMessageBox.Show("Transactions added to new Purchase Order, do you wish to open PO # " & Order.ID & " now?", "Purchase Order # " & Order.ID & " created", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                                                   DefaultFormHandler.Handler.OpenDetailForm(Of PurchaseOrder)(Order.ID, Nothing)
                                               End If

                                           End If
                                       End Sub
        AddToolbarButton(Of BarButtonItem)(btnNewPO)
        btnNewPO.Show("Add to New PO")
        AddToolbarButton(Of BarButtonItem)(btnOpenPO)
        btnOpenPO.Show("Add to Existing PO")

        ' POID stays -1 unless the selection dialog returns True with a chosen order.
        AddHandler btnOpenPO.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                            If IsSelectedItems() Then
                                                Dim POID As Integer = -1

                                                If frmSelectPurchaseOrder.SelectPurchaseOrder(Session, POID) Then

                                                    ' Get PO is already opened
                                                    Dim Form As IDetailForm = Nothing
                                                    ' When a detail form for that order is already open,
                                                    ' the materials go onto that form's own object and
                                                    ' are left for the form to save. Otherwise the order
                                                    ' is loaded from the monitor's session.
                                                    Form = DefaultFormHandler.Handler.FindDetailForm(Of PurchaseOrder)(POID)

                                                    Dim Order As PurchaseOrder
                                                    If Not Form Is Nothing Then
                                                        Order = DirectCast(Form.DetailItem, PurchaseOrder)
                                                    Else
                                                        Order = Session.GetObjectByKey(Of PurchaseOrder)(POID)
                                                    End If

                                                    ' Add the material/parts to the purchase order
                                                    For Each Record As ViewRecord In SelectedItems
                                                        ' Materials are fetched through the order's own
                                                        ' session so they belong to the same session as the
                                                        ' order they are added to.
                                                        Order.Materials.Add(Order.Session.GetObjectByKey(Of Material)(Record(Material.Fields.ID)))
                                                    Next

                                                    ' For an order that was not already open, answering
                                                    ' Yes opens it in a detail form without saving here,
                                                    ' and No saves it directly.
                                                    If Form Is Nothing Then
                                                        If XtraMessageBox.Show("Transactions added do you wish to open PO # " & Order.ID & " now?", "Added to Purchase Order # " & Order.ID, MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                                                            DefaultFormHandler.Handler.OpenDetailForm(Of PurchaseOrder)(Order, Nothing)
                                                        Else
                                                            Order.Save(True, False, False)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End Sub

        AddToolbarButton(Of BarButtonItem)(btnSetStock)
        btnSetStock.Show("Allocate from stock")

        ' Marks each selected material as fully covered from stock. QuantityStock takes the full
        ' Quantity, and the arrived, back-ordered and ordered counts are reset to 0.
        AddHandler btnSetStock.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                              If IsSelectedItems() Then
                                                  For Each Record As ViewRecord In SelectedItems
                                                      Dim MaterialItem As Material = Session.GetObjectByKey(Of Material)(Record(Material.Fields.ID))

                                                      MaterialItem.QuantityStock = MaterialItem.Quantity
                                                      MaterialItem.QuantityArrived = 0
                                                      MaterialItem.QuantityBackOrdered = 0
                                                      MaterialItem.QuantityOrdered = 0

                                                  Next

                                                  ' All changes are committed in one call after the
                                                  ' loop, then the grid is reloaded with the committed
                                                  ' values.
                                                  Session.CommitChanges()
                                                  LoadData()
                                              End If
                                          End Sub

    End Sub

    ''' <summary>
    ''' The guard each toolbar action calls first. It warns the user and returns False when nothing
    ''' is ticked.
    ''' </summary>
    Private Function IsSelectedItems() As Boolean
        If SelectedItems.Count = 0 Then
            XtraMessageBox.Show("There are no items selected, please select items before continuing")
            Return False
        End If

        Return True
    End Function

    ' Bypass normal behaviour of XtraGrid
    Private Sub grdvPart_ShownEditor(sender As Object, e As EventArgs) Handles grdvPart.ShownEditor
        ' Forces the active editor to be editable, overriding any read-only setting, so the select
        ' checkbox can be toggled in the grid.
        grdvPart.ActiveEditor.Properties.ReadOnly = False
    End Sub

    ' Allow changes with keydown
    Private Sub chkSelect_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkSelect.KeyDown
        ' Before moving, PostEditor pushes the current checkbox value through the IsSetData path
        ' so the tick is not lost when the row changes. Movement stops at the first and last rows,
        ' and e.Handled keeps the editor from also handling the key.
        If e.KeyCode = Keys.Down Then
            ' Post changes
            grdvPart.PostEditor()
            ' Move to next row
            If Not grdvPart.IsLastRow Then
                grdvPart.MoveNext()
            End If
            ' Prevents default behaviour in the editor
            e.Handled = True
        ElseIf e.KeyCode = Keys.Up Then
            ' Post changes
            grdvPart.PostEditor()

            ' Move to previous row
            If Not grdvPart.IsFirstRow Then
                grdvPart.MovePrev()
            End If
            ' Prevents default behaviour in the editor
            e.Handled = True
        End If
    End Sub

End Class

' Event handlers for the sale detail form: a sale-wide multiplier override, the engagement type,
' the dealer assignment roles grid, the primary dealer button with its details tooltip, filtering
' of dealer payment rows, and guided navigation to the contract and payment grids. User input
' comes through XtraInputBoxHelper prompts and is written onto the Sale and its
' SaleDealerAssignment objects in the form's Session, so the changes wait for Save. The
' role-button click handler moves a role flag onto the focused assignment and clears it on the
' others. The custom-button-state handler then draws each role button from those same flags. The
' hyperlink handlers and the adorner flyout share highlightGuide and one close button that is
' created once and reused.
Imports DevExpress.XtraEditors.Controls
Imports System.Linq.Expressions
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Xpo
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security
Imports Belnorex.xUi
Imports System.Runtime.InteropServices
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.xUi.Dialogs

Partial Public Class frmSale
    Inherits xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    ''' <summary>
    ''' Button 0 clears the override and button 1 sets one; any other button does nothing. Every
    ''' cancel path exits before the vendor service loop, so services are recalculated and a note is
    ''' logged only after the override actually changed and a reason prompt was answered.
    ''' </summary>
    Private Sub txtMultiplierOverride_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtMultiplierOverride.ButtonClick
        Dim msg As String = ""
        Dim reason As String = ""
        If e.Button.Index = 0 Then
            ' Clearing only goes ahead when an override value is present, and only a Yes answer
            ' continues; No and Cancel both leave everything unchanged.
            If txtMultiplierOverride.EditValue IsNot Nothing AndAlso txtMultiplierOverride.EditValue IsNot Nothing AndAlso Me.txtMultiplierOverride.EditValue IsNot DBNull.Value Then
                If XtraMessageBox.Show("Are you sure you wish to remove the Multiplier Override, this will revert all current commissions to the dealers assigned multipliers regardless of what has already been set", "Are you sure you wish to revert to no override?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) <> DialogResult.Yes Then
                    Exit Sub
                Else
                    reason = XtraInputBoxHelper.ShowMemo("Reason for override", "Please enter a reason for the override", "")
                    ' The code treats a Nothing result from the memo prompt as abandoning the
                    ' change. An empty reason is still accepted and is recorded in the note as
                    ' declining to give a reason.
                    If reason Is Nothing Then
                        Exit Sub
                    Else
                        msg = $"Sale Multiplier Override has been cleared and Dealers multipliers applied instead, {If(String.IsNullOrEmpty(reason), "declined to give reason why", $"the reason is {reason}")}"
                    End If

                    ' The override is cleared only after the reason prompt, so backing out of that
                    ' prompt leaves the existing override in place.
                    Me.txtMultiplierOverride.EditValue = Nothing
                End If
            Else
                Exit Sub
            End If
        ElseIf e.Button.Index = 1 Then
            ' The prompt starts at 0, and a result without a value is treated as a cancel.
            ' Entering 1.5 produces a note reading "set to 1.50" because of the n2 format.
            Dim override = XtraInputBoxHelper.ShowDecimal("Set Multiplier Override", "Please enter the Multiplier to update all current and future services to", 0)
            If override.HasValue Then
                reason = XtraInputBoxHelper.ShowMemo("Reason for override", "Please enter a reason for the override", "")
                If reason Is Nothing Then
                    Exit Sub
                Else
                    ' The value is assigned before the vendor service loop below so that the
                    ' recalculation sees the new override.
                    Me.txtMultiplierOverride.EditValue = override
                    msg = $"Sale Multiplier Override has been set to {override:n2}, {If(String.IsNullOrEmpty(reason), "declined to give reason why", $"the reason is {reason}")}"
                End If

            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        ' Runs for every vendor service on the sale after either change, so existing services pick
        ' up the new or cleared override, as the warning prompt describes.
        For Each vs In Me.Sale.VendorServices
            vs.UpdateMultiplier(True)
        Next

        ' The internal note is attached to the sale whether or not the user chooses to save now;
        ' if they decline, it stays pending in the session with the override change.
        Dim n As New Note(Me.Session)
        n.InternalOnly = True
        n.NoteBy = Me.Session.GetCurrentUser
        n.Notes = msg
        Me.Sale.Notes.Add(n)
        If (DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to save and send an ENS?", "Save and ENS", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            ' The notify dialog opens only when Save returns True, so a failed save never sends a
            ' notification for unsaved changes.
            If Me.Save Then
                Using noteform As New frmNoteNotifyUser(n, Nothing, Nothing, Nothing)
                    noteform.ShowDialog()
                End Using
            End If
        End If


    End Sub

    ''' <summary>
    ''' Only users allowed to change the sale category get the lookup, which preselects the current
    ''' type's ID. A Nothing result leaves the type unchanged, and any exception from the setter is
    ''' shown in an error box instead of propagating.
    ''' </summary>
    Private Sub txtEngagementType_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        If SecuritySystem.Structure.Sale.AllowChangeCategory.Allowed(Session.UserId) Then
            Dim chosenType As SaleEngagementType = XtraInputBoxHelper.ShowLookup(Of SaleEngagementType)("Select New Engagement Type", "Select the new sales engagement type", Sale.EngagementType.ID, Nothing, Nothing)
            Try
                If chosenType IsNot Nothing Then
                    Sale.EngagementType = chosenType
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Change Engagement Type", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#Region "Dealer Assigment"

    Private Sub gvDealerAssignment_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles gvDealerAssignment.CustomDrawCell

    End Sub

    ''' <summary>
    ''' Runs whenever a role cell is drawn. Each left button's string Tag is mapped to the matching
    ''' role flag on the row's assignment, and unknown tags leave isSet False.
    ''' </summary>
    Private Sub rbteAssignmentType_CustomButtonState(ByVal sender As Object, ByVal e As CustomButtonStateEventArgs) Handles rbteAssignmentType.CustomButtonState
        If e.EditValue Is Nothing Then Exit Sub

        ' Values that are not assignments keep the editor's default button states.
        Dim da As Objects.SaleDealerAssignment = TryCast(e.EditValue, Objects.SaleDealerAssignment)
        If da Is Nothing Then Exit Sub

        For i = 0 To e.LeftButtons.Count - 1
            Dim isSet As Boolean = False

            Select Case CType(e.LeftButtons.Item(i).Button.Tag, String)
                Case "scon"
                    isSet = da.IsServiceDeliveryContractor
                Case "sdel"
                    isSet = da.IsServiceDelivery
                Case "auth"
                    isSet = da.IsAuthorised
                Case "pri"
                    isSet = da.IsPrimary
                Case "ref"
                    isSet = da.IsReferral
            End Select

            ' A button under the mouse (Hot) keeps its hover state. Otherwise a set role draws
            ' Normal and an unset one draws Disabled; for example, an assignment with only
            ' IsPrimary True shows "pri" as Normal and the other four as Disabled.
            If e.LeftButtons.Item(i).State <> DevExpress.Utils.Drawing.ObjectState.Hot Then e.LeftButtons.Item(i).State = If(isSet, DevExpress.Utils.Drawing.ObjectState.Normal, DevExpress.Utils.Drawing.ObjectState.Disabled)

        Next

    End Sub

    ''' <summary>
    ''' The button tagged "change" replaces the primary dealer, and the button tagged "info" opens
    ''' the dealer or shows a details tooltip.
    ''' </summary>
    Private Sub txtDealer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtDealer.ButtonClick
        If e.Button.Tag = "change" Then

            ' The null-conditional passes Nothing as the preselected ID when the sale has no
            ' dealer yet.
            Dim d As Objects.Dealer = XtraInputBoxHelper.ShowLookup(Of Objects.Dealer)("New Primary dealer", "Select the new primary dealer", Sale.Dealer?.ID, Session, Nothing)

            If d IsNot Nothing Then

                ' The sales person lookup is limited to users whose Dealer.ID matches the chosen
                ' dealer. Cancelling either lookup abandons the change without touching the sale.
                Dim sp As Objects.User = XtraInputBoxHelper.ShowLookup(Of Objects.User)("Sales Person", "Select sales person", Nothing, Session, CriteriaOperator.Parse($"[Dealer.ID] = ?", d.ID))

                If sp IsNot Nothing Then

                    ' Sale.Dealer may not be set yet at this point.
                    Dim rm As DialogResult = XtraMessageBox.Show($"Do you wish to remove the {Sale.Dealer?.TradingName} from the sale?", "Remove Dealer", MessageBoxButtons.YesNoCancel)
                    ' Yes and No both proceed and differ only in what happens to the old
                    ' assignment; Cancel abandons everything.
                    If rm <> DialogResult.Cancel Then
                        ' The old primary assignment is captured before AssignDealer runs, so pda
                        ' still refers to the previous one afterwards.
                        Dim pda As Objects.SaleDealerAssignment = Me.Sale.PrimaryDealerAssignment
                        ' The new assignment is created with 1 and an empty vendor service array,
                        ' then given all five role flags.
                        Dim da As Objects.SaleDealerAssignment = Sale.AssignDealer(d, sp, 1, New Objects.VendorService() {})
                        da.IsReferral = True
                        da.IsPrimary = True
                        da.IsAuthorised = True
                        da.IsServiceDelivery = True
                        da.IsServiceDeliveryContractor = True

                        ' Yes deletes the previous primary assignment, if there was one.
                        If rm = DialogResult.Yes Then
                            pda?.Delete(False)
                            Exit Sub
                        End If

                        ' No keeps the previous assignment but strips its referral, service
                        ' delivery, contractor and authorised roles.
                        If rm = DialogResult.No AndAlso pda IsNot Nothing Then
                            pda.IsReferral = False
                            pda.IsServiceDelivery = False
                            pda.IsServiceDeliveryContractor = False
                            pda.IsAuthorised = False
                            Exit Sub
                        End If

                    End If
                End If
            End If

        ElseIf e.Button.Tag = "info" Then

            ' Ctrl+click opens the dealer form only for users with dealer view rights; every other
            ' click shows the tooltip.
            If SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId) AndAlso Control.ModifierKeys.HasFlag(Keys.Control) Then
                DefaultFormHandler.Handler.OpenDetailForm(Of Objects.Dealer)(Sale.Dealer.ID, Nothing)
            Else
                ' With CloseOnClick and a maximum AutoPopDelay, the tooltip stays open until it is
                ' clicked.
                Me.ToolTipController1.CloseOnClick = DefaultBoolean.True
                Me.ToolTipController1.AutoPopDelay = Integer.MaxValue
                Dim ea As New ToolTipControllerShowEventArgs
                Dim sp As New DevExpress.Utils.SuperToolTip
                sp.AllowHtmlText = DefaultBoolean.True
                sp.Items.Add(New ToolTipTitleItem With {.Text = Sale.Dealer.TradingName})



                If SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId) Then
                    sp.Items.Add(New ToolTipTitleItem With {.AllowHtmlText = DefaultBoolean.True, .Text = "<i>Hold CTRL and click the i button to open the dealer</i>"})
                End If


                sp.Items.Add(New ToolTipSeparatorItem)
                sp.Items.Add(New ToolTipItem With {.AllowHtmlText = DefaultBoolean.True, .Text = $"<b>Phone:</b> {Sale.Dealer.OfficePhone.ToPhoneDisplay}"})


                ' The street block appears only if Address1 or Address2 has text. For example,
                ' Address1 "L1", Address2 "L2", Suburb "Sub", State "St" and PostCode "123" give
                ' "L1, L2<br>Sub, St 123".
                If Not (String.IsNullOrEmpty(Sale.Dealer.Address1) And String.IsNullOrEmpty(Sale.Dealer.Address2)) Then
                    Dim address As String = String.Empty

                    If Not String.IsNullOrEmpty(Sale.Dealer.Address1) Then
                        address &= Sale.Dealer.Address1
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.Address2) Then
                        If Not String.IsNullOrEmpty(address) Then address &= ", "
                        address &= Sale.Dealer.Address2
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.Suburb) Then
                        If Not String.IsNullOrEmpty(address) Then address &= "<br>"
                        address &= Sale.Dealer.Suburb
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.State) Then
                        address &= ", " & Sale.Dealer.State
                    End If

                    Dim pc As Integer = 0
                    ' The postcode is appended only when it parses as a positive integer, so
                    ' blank, non-numeric or "0" values are dropped. The original string is
                    ' appended, so "0800" keeps its leading zero.
                    Integer.TryParse(Sale.Dealer.PostCode, pc)
                    If pc > 0 Then
                        address &= " " & Sale.Dealer.PostCode.ToString
                    End If

                    sp.Items.Add(New ToolTipItem With {.AllowHtmlText = DefaultBoolean.True, .Text = $"<b>Address:</b><br>{address}"})
                End If

                ' Builds the postal address the same way from the postal fields.
                If Not (String.IsNullOrEmpty(Sale.Dealer.PostalAddress1) And String.IsNullOrEmpty(Sale.Dealer.PostalAddress2)) Then

                    Dim address As String = String.Empty

                    If Not String.IsNullOrEmpty(Sale.Dealer.PostalAddress1) Then
                        address &= Sale.Dealer.PostalAddress1
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.PostalAddress2) Then
                        If Not String.IsNullOrEmpty(address) Then address &= ", "
                        address &= Sale.Dealer.PostalAddress2
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.PostalSuburb) Then
                        If Not String.IsNullOrEmpty(address) Then address &= "<br>"
                        address &= Sale.Dealer.PostalSuburb
                    End If

                    If Not String.IsNullOrEmpty(Sale.Dealer.PostalState) Then
                        address &= ", " & Sale.Dealer.PostalState
                    End If

                    Dim pc As Integer = 0
                    Integer.TryParse(Sale.Dealer.PostalPostCode, pc)
                    If pc > 0 Then
                        address &= " " & Sale.Dealer.PostalPostCode.ToString
                    End If

                    sp.Items.Add(New ToolTipItem With {.AllowHtmlText = DefaultBoolean.True, .Text = $"<b>Postal Address:</b><br>{address}"})

                End If


                sp.Items.Add(New ToolTipSeparatorItem)
                ' Lists active users who have a phone or a mobile. Take 5 is applied after an
                ' ascending LastActivityDate sort, and the five chosen users are then re-sorted by
                ' Fullname for display.
                For Each u In (From u1 In Sale.Dealer.Users Where u1.Inactive = False And Not (String.IsNullOrEmpty(u1.Mobile) And String.IsNullOrEmpty(u1.Phone)) Order By u1.LastActivityDate Take 5 Order By u1.Fullname)
                    sp.Items.Add(New ToolTipItem With {.AllowHtmlText = DefaultBoolean.True, .Text = $"<b>{u.Fullname}</b>{If(String.IsNullOrEmpty(u.Position), "", $" <i>({u.Position})</i>")}<br>{If(String.IsNullOrEmpty(u.Phone), "", $" <b>Phone:</b> {u.Phone.ToPhoneDisplay} ")}{If(String.IsNullOrEmpty(u.Mobile), "", $" <b>Mob:</b> {u.Mobile.ToPhoneDisplay} ")}"})
                Next

                ea.SuperTip = sp
                ea.ToolTipType = ToolTipType.SuperTip
                Dim p As Point
                ' The location is converted with LayoutControl.PointToScreen, which treats it as
                ' relative to the layout control.
                p = Me.txtDealer.Location
                p = Me.LayoutControl.PointToScreen(p)
                Me.ToolTipController1.ShowHint(ea, p)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves one role onto the focused assignment: it sets the flag there and clears it on every
    ''' other assignment of the same sale. Clicking a role that is already set does nothing, so
    ''' roles can be moved here but not removed.
    ''' </summary>
    Private Sub rbteAssignmentType_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles rbteAssignmentType.ButtonClick

        Dim co As Objects.SaleDealerAssignment = TryCast(Me.gvDealerAssignment.GetFocusedRow, Objects.SaleDealerAssignment)
        Dim tip As Object = e.Button.Tag


        ' The tag is typed as Object, so these comparisons are late-bound string comparisons.
        If tip = "ref" Then
            If co.IsReferral = False Then
                co.IsReferral = True
                For Each da In co.Sale.DealerAssignments
                    If da IsNot co Then
                        da.IsReferral = False
                    End If
                Next
                ' Of the five roles, only the referral branch refreshes the grid data.
                Me.gvDealerAssignment.RefreshData()
            End If

        ElseIf tip = "pri" Then
            If co.IsPrimary = False Then
                co.IsPrimary = True
                For Each da In co.Sale.DealerAssignments
                    If da IsNot co Then
                        da.IsPrimary = False
                    End If
                Next
            End If

        ElseIf tip = "auth" Then
            If co.IsAuthorised = False Then
                co.IsAuthorised = True
                For Each da In co.Sale.DealerAssignments
                    If da IsNot co Then
                        da.IsAuthorised = False
                    End If
                Next
            End If
        ElseIf tip = "sdel" Then
            If co.IsServiceDelivery = False Then
                co.IsServiceDelivery = True
                For Each da In co.Sale.DealerAssignments
                    If da IsNot co Then
                        da.IsServiceDelivery = False
                    End If
                Next
            End If
        ElseIf tip = "scon" Then
            If co.IsServiceDeliveryContractor = False Then
                co.IsServiceDeliveryContractor = True
                For Each da In co.Sale.DealerAssignments
                    If da IsNot co Then
                        da.IsServiceDeliveryContractor = False
                    End If
                Next
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' For users without the ShowHelds permission, payments that are invoiced or held are hidden.
    ''' The row is found by its list-source index; an index past the end gives Nothing and leaves
    ''' the grid's default filtering in effect.
    ''' </summary>
    Private Sub gridDealerPayments_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles gridDealerPayments.CustomRowFilter

        If Not SecuritySystem.Structure.DealerPayment.ShowHelds.Allowed(Session.UserId) AndAlso gridDealerPayments.Collection IsNot Nothing Then
            Dim dp As Objects.DealerPayment = TryCast(CType(gridDealerPayments.Collection, IEnumerable).Cast(Of Object)().ElementAtOrDefault(e.ListSourceRow), Objects.DealerPayment)
            If dp IsNot Nothing Then
                ' Or evaluates both sides, so any invoiced payment is hidden, and so is any held
                ' payment whatever its status.
                e.Visible = Not (dp.Status = DealerPayment.PaymentStatusEnum.Invoiced Or dp.Held)
                e.Handled = True
            End If
        End If

    End Sub

#Region "Assignment"

    ''' <summary>
    ''' Menu items appear only with the ModifySaleDealerAssignments permission. "New Assignment" is
    ''' added for any row hit on an editable form and opens the assignment popup anchored to the
    ''' grid; "Delete" is added only over data rows.
    ''' </summary>
    Private Sub gvDealerAssignment_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles gvDealerAssignment.PopupMenuShowing
        If SecuritySystem.Structure.Sale.ModifySaleDealerAssignments.Allowed Then
            If e.HitInfo.InRow And Not Me.DetailFormReadOnly Then
                Dim m As New DevExpress.Utils.Menu.DXMenuItem("New Assignment", Sub(s, a)
                                                                                    pnlAssignment.OwnerControl = gcDealerAssignment
                                                                                    pnlAssignment.ShowPopup()
                                                                                End Sub)
                e.Menu.Items.Add(m)
            End If
            If e.HitInfo.InDataRow Then
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", AddressOf BelnorexGrid_DeleteAssignment))
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each link switches to the relevant tab and points the highlight guide at its grid. The guide
    ''' stays on screen until the flyout's close button turns it off.
    ''' </summary>
    Private Sub LabelControl2_HyperlinkClick(sender As Object, e As HyperlinkClickEventArgs) Handles LabelControl2.HyperlinkClick
        If e.Link = "contract" Then
            tabgroupMain.SelectedTabPage = tabContract
            highlightGuide.TargetElement = gridVendorService
            AdornerUIManager1.ShowGuides = DefaultBoolean.True
        ElseIf e.Link = "payment" Then
            tabgroupMain.SelectedTabPage = tabSaleCommission
            highlightGuide.TargetElement = gridDealerPayments
            AdornerUIManager1.ShowGuides = DefaultBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' The close button is built on first request and reused for every later flyout, so its click
    ''' handler is attached only once.
    ''' </summary>
    Private Sub AdornerUIManager1_QueryGuideFlyoutControl(sender As Object, e As DevExpress.Utils.VisualEffects.QueryGuideFlyoutControlEventArgs) Handles AdornerUIManager1.QueryGuideFlyoutControl
        If adornerCloseButton Is Nothing Then
            adornerCloseButton = New SimpleButton
            adornerCloseButton.Name = "btnAdornerClose"
            adornerCloseButton.Text = "Close"
            adornerCloseButton.ImageOptions.SvgImage = Belnorex.Resources.Images.CancelSvg
            adornerCloseButton.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
            AddHandler adornerCloseButton.Click, Sub(o, a)
                                                     AdornerUIManager1.ShowGuides = DefaultBoolean.False
                                                 End Sub
        End If
        e.Control = adornerCloseButton
    End Sub


    ''' <summary>
    ''' The "payments" link also scrolls the payments grid into view before highlighting it. The
    ''' "help" link shows a 500-wide beak panel above the label, which closes on an outside click or
    ''' through its own button.
    ''' </summary>
    Private Sub LabelControl3_HyperlinkClick(sender As Object, e As HyperlinkClickEventArgs) Handles LabelControl3.HyperlinkClick
        If e.Link = "payments" Then
            tabgroupMain.SelectedTabPage = tabSaleCommission
            highlightGuide.TargetElement = gridDealerPayments
            LayoutControl.ScrollControlIntoView(gridDealerPayments)
            AdornerUIManager1.ShowGuides = DefaultBoolean.True
        ElseIf e.Link = "help" Then
            panelPaymentHelp.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Center
            panelPaymentHelp.OptionsBeakPanel.BeakLocation = BeakPanelBeakLocation.Bottom
            panelPaymentHelp.OptionsBeakPanel.CloseOnOuterClick = True
            panelPaymentHelp.Width = 500
            panelPaymentHelp.OwnerControl = LabelControl3
            panelPaymentHelp.ShowBeakForm()
        End If
    End Sub

    Private Sub panelPaymentHelp_ButtonClick(sender As Object, e As FlyoutPanelButtonClickEventArgs) Handles panelPaymentHelp.ButtonClick
        panelPaymentHelp.HideBeakForm()
    End Sub

    ''' <summary>
    ''' Row menus pass the hit info in each item's Tag so the batch handlers know which row was
    ''' clicked.
    ''' </summary>
    Private Sub gridVendorCommission_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles gridVendorCommission.PopupMenuShowing
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Update All Selected Vendor Multipliers", AddressOf gridVendorCommission_BatchUpdateVendorMultiplier) With {.Tag = e.HitInfo})
            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Update All Selected Base Commissions", AddressOf gridVendorCommission_BatchUpdateBaseCommission) With {.Tag = e.HitInfo})
        End If
    End Sub

    ''' <summary>
    ''' Ensures there is a selection before a batch update. If nothing is selected, Yes selects all
    ''' rows, No selects only the right-clicked data row, and Cancel leaves the selection empty. The
    ''' result is True only if something ends up selected, so No over a non-data row returns False.
    ''' </summary>
    Private Function gridVendorCommission_BatchUpdateCheckSelection(ByVal hitinfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo) As Boolean
        If gridVendorCommission.Info.Selection.SelectedCount = 0 Then
            Dim d As DialogResult = XtraMessageBox.Show("Nothing is selected, did you want to select all?", "Select All?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If d = DialogResult.Yes Then
                gridVendorCommission.Info.Selection.SelectAll()
            ElseIf d = DialogResult.No And hitinfo.InDataRow Then
                gridVendorCommission.Info.Selection.SelectRow(hitinfo.RowHandle, True)
            End If
        End If

        Return gridVendorCommission.Info.Selection.SelectedCount > 0
    End Function

End Class

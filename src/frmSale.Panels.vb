Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Communication
Imports Belnorex.Core
Imports Belnorex.Data
Imports Belnorex.Data.Common
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Imports Belnorex.xUi
Imports Belnorex.Security
Imports Belnorex.License
Imports DevExpress.XtraBars
Imports Belnorex.Paths
Imports Belnorex.Actions
Imports Belnorex.Debugging
Imports Belnorex.Forms

Partial Public Class frmSale
	Inherits xUi.BaseDetailForm

#Region " Form Events "

#End Region

#Region " Toolbar Events "
	Private Sub pnlAssignment_ButtonClick(sender As Object, e As DevExpress.Utils.FlyoutPanelButtonClickEventArgs) Handles pnlAssignment.ButtonClick
		Dim ButtonNumber As Integer
		' Get the button tag if it is an integer
		If Integer.TryParse(CType(e.Button, DevExpress.XtraEditors.ButtonPanel.BaseButton).Tag, ButtonNumber) Then
			Select Case ButtonNumber
				Case 1 ' OK pressed
					' Need to do some checking before adding the assignment
					If luDealer.EditValue Is Nothing Then
						XtraMessageBox.Show("Please select a dealer")
						Exit Sub
					End If
					If luSalePerson.EditValue Is Nothing Then
						XtraMessageBox.Show("Please select a sales person")
						Exit Sub
					End If

					' The dealer and user are fetched through the same Session as the new
					' assignment, because XPO references between persistent objects must stay
					' within one session.
					Dim newSaleAssignment As New SaleDealerAssignment(Me.Session)
					newSaleAssignment.Dealer = Me.Session.GetObjectByKey(Of Dealer)(CType(luDealer.EditValue, Integer))
					newSaleAssignment.SalePerson = Me.Session.GetObjectByKey(Of User)(CType(luSalePerson.EditValue, Integer))
					If txtPercent.EditValue IsNot Nothing Then
						Dim testValue As String = txtPercent.EditValue
						' Decimal.TryParse writes zero on failure, so text that does not parse
						' stores a percent of 0 rather than raising an error.
						Decimal.TryParse(testValue, newSaleAssignment.AssignmentPercent)
					End If

					Me.Sale.DealerAssignments.Add(newSaleAssignment)

				Case 2 ' Cancel
					' Do nothing
			End Select
			' Clear the lookups
			luDealer.EditValue = Nothing
			luSalePerson.EditValue = Nothing
			txtPercent.EditValue = 0
			' Close the panel
			pnlAssignment.HidePopup()
		End If
	End Sub

	Private Sub pnlAssignment_Shown(sender As Object, e As DevExpress.Utils.FlyoutPanelEventArgs) Handles pnlAssignment.Shown

	End Sub

	Private Sub pnlQualAdd_ButtonClick(sender As Object, e As DevExpress.Utils.FlyoutPanelButtonClickEventArgs)

	End Sub

	''' <summary>
	''' Neither OK nor Cancel changes any data; both simply close the panel.
	''' </summary>
	Private Sub pnlSaleCommission_ButtonClick(sender As Object, e As DevExpress.Utils.FlyoutPanelButtonClickEventArgs) Handles pnlSaleCommission.ButtonClick
		Dim ButtonNumber As Integer
		' Get the button tag if it is an integer
		If Integer.TryParse(CType(e.Button, DevExpress.XtraEditors.ButtonPanel.BaseButton).Tag, ButtonNumber) Then
			Select Case ButtonNumber
				Case 1 ' OK pressed

				Case 2 ' Cancel
					' Do nothing
			End Select
			pnlSaleCommission.HidePopup()
		End If
	End Sub
	''' <summary>
	''' Runs the quote tool stored in the clicked button's Tag and dispatches on ToolType. Items
	''' that are not bar buttons, or that have no QuoteToolInfo tag, are ignored.
	''' </summary>
	Private Sub QuoteToolButton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
		Dim mItem As DevExpress.XtraBars.BarButtonItem
		Dim toolInfo As QuoteToolInfo
		mItem = TryCast(e.Item, DevExpress.XtraBars.BarButtonItem)
		If mItem IsNot Nothing Then
			' Get the QuoteTemplate linked to that toolbar button Item
			toolInfo = TryCast(mItem.Tag, QuoteToolInfo)

			If toolInfo IsNot Nothing Then
				Select Case toolInfo.ToolType
					Case 1, 2, 4, 5 ' Excel / Word Form 1, 2, ?AutoCAD? and Windows
						' Download the file, if needed, then open it with Shellexecute using the default application for the file type
						If File.Exists(toolInfo.ToFileInfo.GetLocalFilePath) = False OrElse
							(New FileInfo(toolInfo.ToFileInfo.GetLocalFilePath)).Length = 0 OrElse
							(New FileInfo(toolInfo.ToFileInfo.GetLocalFilePath)).Length <> toolInfo.FileSize Then
							' The cached copy is reused only if it exists, is non-empty and
							' matches FileSize exactly; otherwise it is downloaded again and run
							' from the completion callback.
							AttachmentHelper.DownloadFile(Program.FileServer, toolInfo.ToFileInfo, Program.MainForm, Sub(download As FileTransferDownload) download.RemoteFileInfo.RunFile.HandleError)
						Else
							toolInfo.ToFileInfo.RunFile.HandleError
						End If

					Case 3 ' RDP 
						' The predicate compares each open form's ToolInfo with this tool.
						DefaultFormHandler.Handler.OpenForm(Of frmPritetroRDP)(True, Function(form As frmPritetroRDP) toolInfo = form.QuoteTool,
																			FormHandlerBase.OpenFormType.OpenNewForm, toolInfo, New FormActionCollection)

					Case 6 ' Installed application - Shell exec on the install
						' Check the local and local(x86) folders
						Dim exePath As String = toolInfo.FolderLocation
						If File.Exists(exePath) = False Then
							' The path is lower-cased before the token is replaced, so
							' "%ProgramFiles%" in any case is matched. Only that token is
							' expanded.
							exePath = exePath.ToLower.Replace("%programfiles%", System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles))
						End If

						If File.Exists(exePath) = False Then
							' If its not found, ask to download the latest installer from the server, to install the application
							If Not String.IsNullOrEmpty(toolInfo.FileName) Then
								' Only Yes opens the installer link held in FileName.
								If XtraMessageBox.Show(toolInfo.Title + " is not installed on your computer, would you like to open up your browser and install the application now?", "Application not found", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
									' Open up their local browser to install the application
									Process.Start(toolInfo.FileName)
								End If
								Exit Sub
							Else
								XtraMessageBox.Show("Application is not installed on your computer, please contact your Account Manager to have the application installed", "Application not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
								Exit Sub
							End If

						End If
						' Its found, start up the thing
						Process.Start(exePath)

					' FileName is started directly, and an empty FileName does nothing.
					Case 7 ' This is a download and shell
						If Not String.IsNullOrEmpty(toolInfo.FileName) Then
							Process.Start(toolInfo.FileName)
						End If

				End Select
			End If
		End If
	End Sub
#End Region

#Region " Notes Tabs Code "
	Private Sub SetupClientNotes()
		If Sale.Client Is Nothing Then Exit Sub

		' If the user is not from the dealer, only show the the notes to the relevant users
		Dim showNotes As Boolean = False

		' Checks run from narrowest to widest: the user's own dealer, then global access (filter
		' 5), then a dealer-group member whose filter is above 3.
		If Session.GetUserInfo.DealerId = Sale.Client.Dealer.ID Then
			' User is a member of the dealer
			showNotes = True
		ElseIf CommunicationExtensionModule.Value(SecuritySystem.Structure.Client.Filter) = 5 Then
			' Global access so show the notes
			showNotes = True
		ElseIf CommunicationExtensionModule.Value(SecuritySystem.Structure.Client.Filter) > 3 AndAlso Session.GetUserInfo.DealerGroupDealerIds.Contains(Sale.Client.Dealer.ID) Then
			' Is a member of the DealerGroup and is PowerUser or higher
			showNotes = True
		End If


		' The collection is bound only when access is granted, so hidden notes are never loaded
		' into the grid.
		If showNotes = True Then
			' Bind the notes grid to the notes collection
			GridClientNotes.Collection = Sale.Client.Notes
			tabNotesClient.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
		Else
			tabNotesClient.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
		End If
	End Sub
#End Region

#Region " Dealers tab "
	''' <summary>
	''' EnsureDisplayable runs first so the DisplayName paths bound below are available on the
	''' collection.
	''' </summary>
	Private Sub SetupDealerAssignmentGrid()
		' Setup the grid with the data from the Sale, Set the collection properties
		Sale.DealerAssignments.EnsureDisplayable(SaleDealerAssignment.Fields.Dealer.DisplayName,
										   SaleDealerAssignment.Fields.SalePerson.DisplayName)

		colDealer.Bind(SaleDealerAssignment.Fields.Dealer.DisplayName)
		' Setup the button colours
		For I As Integer = 0 To 4
			' Each of the five button images is cloned and recoloured separately. Elements styled
			' "Black" take Resources.Colors.General. The loop expects at least five buttons.
			rbteAssignmentType.Buttons(I).ImageOptions.SvgImage = rbteAssignmentType.Buttons(I).ImageOptions.SvgImage.Clone(Sub(element As DevExpress.Utils.Svg.SvgElement, table As Hashtable)
																															If element.StyleName = "Black" Then
																																table("Fill") = System.Drawing.ColorTranslator.ToHtml(Resources.Colors.General)
																																table("StyleName") = "" ' Remove the style or it will overwrite the fill colour setting. Better option may be to set the style wit the correct colour.
																															End If
																														End Sub)
		Next
		colType.OptionsColumn.AllowEdit = True
		colSalesPerson.Bind(SaleDealerAssignment.Fields.SalePerson.DisplayName)
		colPercent.Bind(SaleDealerAssignment.Fields.AssignmentPercent)
		' Bind to the This to stop the fields adding  
		colType.Width = rbteAssignmentType.GetButtonsWidth
		' Binding "This" passes the whole row object to the button editor.
		colType.Bind("This")

		colIsPrimary.Bind(SaleDealerAssignment.Fields.IsPrimary)
		colIsReferral.Bind(SaleDealerAssignment.Fields.IsReferral)
		colIsAuthorised.Bind(SaleDealerAssignment.Fields.IsAuthorised)
		colIsServiceDelivery.Bind(SaleDealerAssignment.Fields.IsServiceDelivery)
		colIsServiceContractor.Bind(SaleDealerAssignment.Fields.IsServiceDeliveryContractor)
		colEdit.Bind(SaleDealerAssignment.Fields.EnableEdit)


	End Sub

	''' <summary>
	''' Column order here sets the default layout of the reporting grid when no saved view is
	''' loaded.
	''' </summary>
	Private Sub SetupReportingAssignmentsDefaultView(sender As Object, e As EventArgs) Handles gridReportingAssignment.LoadDefaultView
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.AssignedTo)
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.Percent)
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.RetainedEarningsExpected)
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.RetainedEarningsToDate)
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.TotalCommissionExpected)
		gridReportingAssignment.Info.AddColumn(SaleReportingAssignment.Fields.TotalVendorCommissionsToDate)
	End Sub
#End Region


#Region " Payments tab "

	''' <summary>
	''' Column order here sets the default layout of the payments grid when no saved view is loaded.
	''' </summary>
	Private Sub SetupDealerPaymentsDefaultView(sender As Object, e As EventArgs) Handles gridDealerPayments.LoadDefaultView
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.PaymentType)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.RCTI.ReferenceNumber)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.ProductDescription)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.Quantity)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.BaseAmount)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.CommissionPercent)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.Multiplier)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.AmountExGST)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.AmountGST)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.AmountIncGST)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.Held)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.HeldReasonInternal)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.HeldReason)
		gridDealerPayments.Info.AddColumn(DealerPayment.Fields.HeldOn)
	End Sub
#End Region

#Region " Finance tab "
	Private Sub SetupFinanceLookup()
		If Me.Sale Is Nothing OrElse Me.Sale.Category Is Nothing Then
			' Filtering on -1 instead of leaving the lookup unfiltered keeps finance options from
			' other categories out of the list while no category is chosen.
			SetupLookupEditAsync(Of SaleFinance)(luFinance, New BinaryOperator(SaleFinance.Fields.SaleCategory, New OperandValue(-1), BinaryOperatorType.Equal), False, True)
		Else
			SetupLookupEditAsync(Of SaleFinance)(luFinance, New BinaryOperator(SaleFinance.Fields.SaleCategory, New OperandValue(Me.Sale.Category.ID), BinaryOperatorType.Equal), False, True)
		End If
	End Sub
#End Region


#Region " Job Notes tabs Code "
	Private Sub SetupJobNotes()
		' The job notes tab appears only when the sale has an install job.
		If Me.Sale.InstallJob IsNot Nothing Then
			GridJobNotes.Collection = Me.Sale.InstallJob.Notes
			tabNotesJob.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
		Else
			tabNotesJob.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
		End If
	End Sub
#End Region


End Class

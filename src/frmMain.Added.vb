Imports DevExpress.XtraBars
Imports Belnorex.Communication
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.xUi
Imports Microsoft.AspNet.SignalR.Client

' Members of frmMain that its pieces call but none of them holds.
Partial Public Class frmMain

	Private fIsInitializing As Boolean

	' Menu items the handlers of frmMain.Menus.vb name but the designer never made; linked in their menus there.
	Friend WithEvents btnAgreementReconciliation As New BarButtonItem With {.Caption = "Agreement Reconciliation"}
	Friend WithEvents btnMobileReconciliation As New BarButtonItem With {.Caption = "Mobile Reconciliation"}
	Friend WithEvents BarButtonItem34 As New BarButtonItem With {.Caption = "My Statistics"}
	Friend WithEvents BarButtonItem22 As New BarButtonItem With {.Caption = "Sale Pivot"}
	Friend WithEvents BarButtonItem17 As New BarButtonItem With {.Caption = "New Announcement"}
	Friend WithEvents mnuPurchaseOrderOpen As New BarEditItem With {.Caption = "Open Purchase Order"}

	''' <summary>True while the form loads (its Load handlers restore stored settings into the menus).</summary>
	Private ReadOnly Property IsInitializing As Boolean
		Get
			Return fIsInitializing
		End Get
	End Property

	Protected Overrides Sub OnLoad(e As EventArgs)
		mnuPurchaseOrderOpen.Edit = rtxtPurchaseOrderOpen
		fIsInitializing = True
		Try
			RestoreMenuChoices()
			MyBase.OnLoad(e)
		Finally
			fIsInitializing = False
		End Try
	End Sub

	''' <summary>The short-title item stands for Settings.Client.UseShortTitles (its ItemClick saves it).</summary>
	Private Sub mnuTabUseShortTitles_DownChanged(sender As Object, e As ItemClickEventArgs) Handles mnuTabUseShortTitles.DownChanged
		Program.Settings.Client.UseShortTitles = mnuTabUseShortTitles.Down
	End Sub

	''' <summary>Puts the stored short-title choice and the toolbar icons moved to the menu back into their items
	''' (the items' handlers apply them).</summary>
	Private Sub RestoreMenuChoices()
		mnuTabUseShortTitles.Down = Program.Settings.Client.UseShortTitles
		For Each item In BarSubItem1.ItemLinks.Select(Function(l) l.Item).OfType(Of BarButtonItem)()
			item.Down = Program.Settings.Client.IconsMoveToMenu.Contains(CStr(item.Tag))
		Next
	End Sub

	''' <summary>Fills the Reports menu with the stored reports (read off the UI thread); each item opens
	''' its report through the form handler. Ends with AfterSetupReports.</summary>
	Private Function SetupReports() As Task
		BeforeSetupReports()
		Dim session = ReportSession
		Return Task.Run(Function() ReportModule.Storage.GetReports(session).ToList()).ContinueWith(
			Sub(t)
				For Each link In mnuReports.ItemLinks.ToList()
					link.Item.Dispose()
				Next
				For Each info In t.Result
					Dim report = info
					Dim item = AddReportMenuButton(Of BarButtonItem)()
					item.Show(report.Title)
					AddHandler item.ItemClick, Sub() DefaultFormHandler.Handler.OpenReport(report, Nothing)
				Next
				AfterSetupReports()
			End Sub, Threading.CancellationToken.None, TaskContinuationOptions.OnlyOnRanToCompletion, TaskScheduler.FromCurrentSynchronizationContext())
	End Function

	''' <summary>Shows the server connection (transport and state) in the status bar and follows its changes.</summary>
	Private Sub LoadServerInformation()
		Dim client = CommunicationModule.CurrentBmsClient
		If client Is Nothing Then Return
		AddHandler client.ConnectionStateChanged, Sub(s, state) Me.UIThreadInvoke(Sub() CoreClient_ConnectionStateChanged(s, state))
		Me.UIThreadInvoke(Sub()
							  lblTransport.Caption = $"HTTP {Program.CurrentServerSetting.Http.Address}:{Program.CurrentServerSetting.Http.Port}"
							  CoreClient_ConnectionStateChanged(client, If(client.IsConnected, ConnectionState.Connected, ConnectionState.Disconnected))
						  End Sub)
	End Sub

End Class

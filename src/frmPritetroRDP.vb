' Hosts a remote desktop session to the pricing tool server for one quote tool record. The
' constructor picks the legacy or newer RDP client from a client setting, docks it and creates the
' data session. It closes the form early if any of three server settings is empty. Connect runs
' only from the Shown handler, where it applies the saved resolution, the credentials taken from
' the folder location and the start command. Files dropped on the RDP control are uploaded into
' the quote tool's store, and resolution picks are saved to client settings for the next
' connection.
Imports System.IO
Imports DevExpress.XtraEditors
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUtils

Public Class frmPritetroRDP

    ''' <summary>
    ''' Set once in the constructor. Connect, the drop upload and the file browser all read it
    ''' through QuoteTool.
    ''' </summary>
    Private _quoteTool As QuoteToolInfo
    Public ReadOnly Property QuoteTool As QuoteToolInfo
        Get
            Return _quoteTool
        End Get
    End Property


    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its DroppedStreamAvailable and
    ''' ErrorOccurred events.
    ''' </summary>
    Private WithEvents DragDropProcess As DragDropHelper.DragDropProcess

    ''' <summary>
    ''' Either RDPClient7 or RDPClient8, chosen in the constructor before any settings check, so it
    ''' is already set when Load runs.
    ''' </summary>
    Private RDPClient As RDPClientBase

    Private Sub frmTS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    Private Sub frmTS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Wraps the RDP control so that files dropped onto the remote session are raised as
        ' streams here.
        DragDropProcess = New DragDropHelper.DragDropProcess(RDPClient)
    End Sub

    ''' <summary>
    ''' Needs Session and QuoteTool, which the constructor assigns; only the Shown handler calls it.
    ''' </summary>
    Private Sub Connect()
        '' set the resolution if the setting is saved with a value
        If Not String.IsNullOrEmpty(Program.Settings.Client.RDPResolution) Then
            ' Matches on the Title string. A saved title that is not in the list is added, so the
            ' lookup can still display and select it.
            Dim r = RDPClient.ResolutionsAvailable.FirstOrDefault(Function(o) o.Title = Program.Settings.Client.RDPResolution)
            If r Is Nothing Then
                ' add it if it doesn't exist yet.
                r = New RDPResolutionInfo(Program.Settings.Client.RDPResolution)
                RDPClient.ResolutionsAvailable.Add(r)
            End If
            RDPClient.Resolution = r
        End If


        '' set up the resolution lookup
        luResolution.Properties.DataSource = RDPClient.ResolutionsAvailable
        luResolution.Properties.DisplayMember = NameOf(RDPResolutionInfo.Title)
        luResolution.ToolTip = "Select resolution of remote desktop connection within the window"
        luResolution.Properties.Columns.Clear()
        luResolution.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(NameOf(RDPResolutionInfo.Title)))
        ' Setting EditValue raises EditValueChanged. When no resolution was saved yet, that
        ' handler stores this title without a message; otherwise it returns early because the
        ' titles match.
        luResolution.EditValue = RDPClient.Resolution
        ''
        RDPClient.Server = Session.GetSetting().TBSPricingToolServer
        Dim toolText As String
        ' VB compares Nothing as equal to "", so a null title also gives an empty label.
        If QuoteTool.Title <> "" Then
            toolText = QuoteTool.Title
        Else
            toolText = String.Empty
        End If
        ' Keeps the label at 20 characters at most. A 25-character title becomes its first 17
        ' characters plus "...", and a 19-character title stays as it is.
        If toolText.Length >= 20 Then
            toolText = toolText.Substring(0, 17) & "..."
        End If
        Text = "PRITETRO:  " & QuoteTool.FolderLocation
        ToolLabel.Text = toolText
        RDPClient.Domain = Session.GetSetting().TBSPricingToolServerDomain
        ' The remote account is the folder location, and its password is derived from the same
        ' value by the helper.
        RDPClient.Username = QuoteTool.FolderLocation
        RDPClient.Password = Helpers.PasswordHelper.GetDefaultUserPassword(QuoteTool.FolderLocation)
        ' The shell path is quoted so spaces in it survive. /OrderEnabled is passed only to users
        ' with PRITETRO full access, and /user: carries the local BMS username.
        RDPClient.RunOnConnect = $"""{Session.GetSetting().TBSPricingToolShellPath}"" {If(Security.SecuritySystem.Structure.PRITETRO.FullAccess.Allowed(Session.UserId), "/OrderEnabled", "")} /user:{Session.GetUserInfo(False).Username}"
        ' Focus after connecting so keyboard input goes to the session.
        RDPClient.Connect()
        RDPClient.Focus()
    End Sub


    ''' <summary>
    ''' OpenActions is accepted but not read here.
    ''' </summary>
    Sub New(quoteTool As QuoteToolInfo, OpenActions As Actions.FormActionCollection)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Program.Settings.Client.UseLegacyRDPClient Then
            RDPClient = New RDPClient7()
        Else
            RDPClient = New RDPClient8()
        End If
        RDPClient.AllowDrop = True
        RDPClient.Dock = System.Windows.Forms.DockStyle.Fill
        RDPClient.Domain = Nothing
        RDPClient.Location = New System.Drawing.Point(0, 33)
        RDPClient.Name = "TerminalServer1"
        RDPClient.Password = Nothing
        RDPClient.RunOnConnect = ""
        RDPClient.Server = ""
        RDPClient.Size = New System.Drawing.Size(770, 427)
        RDPClient.TabIndex = 0
        RDPClient.Username = ""
        Me.Controls.Add(RDPClient)
        ' Filling the remaining space depends on Dock Fill together with this z-order.
        RDPClient.BringToFront() ' ensure it gets brought to the front, is obscured by PanelControl1 otherwise
        ' ensure it occupies all the remaining space.
        _quoteTool = quoteTool

        StartPosition = FormStartPosition.CenterParent
        ' Settings are read through this session. Connect depends on it being assigned here.
        Session = DataModule.CreateSession()
        ' Each missing setting shows its own message and closes the form. Return skips setting the
        ' icon and title.
        If String.IsNullOrEmpty(Session.GetSetting().TBSPricingToolServer) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("BMS TBS Pricing Tool Server setting Is missing, please contact support")
            Close()
            Return
        End If
        If String.IsNullOrEmpty(Session.GetSetting().TBSPricingToolServerDomain) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("BMS TBS Pricing Tool Server Domain setting Is missing, please contact support")
            Close()
            Return
        End If
        If String.IsNullOrEmpty(Session.GetSetting().TBSPricingToolImportFolder) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("BMS TBS Server Import Folder setting Is missing, please contact support")
            Close()
            Return
        End If

        IconSvg = Resources.Images.ElteraLogoSvg

        ' Connect sets the same caption again when it runs.
        Text = "PRITETRO:  " & quoteTool.FolderLocation
    End Sub

    Private Sub DragDropProcess_DroppedByteArrayAvailable(ByVal sender As Object, ByVal filename As String, ByVal dataStream As Stream) Handles DragDropProcess.DroppedStreamAvailable
        ' The stream goes to the program file server. The target is described by the current quote
        ' tool and the dropped file's name.
        xUtils.AttachmentHelper.UploadFile(Program.FileServer, dataStream, New Pritetro.PritetroFileInfo(QuoteTool, filename), Me, Nothing, Nothing)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        OpenTSFileBrowser(Me)
    End Sub

    ''' <summary>
    ''' Public, so other code can show the browser over its own owner form. Using disposes the
    ''' dialog once it is closed.
    ''' </summary>
    Public Sub OpenTSFileBrowser(ParentForm As Form)
        Using frm = New frmTSFileBrowser(QuoteTool)
            frm.ShowDialog(ParentForm)
        End Using
    End Sub

    Private Sub DragDropProcess_ErrorOccurred(sender As Object, ex As Exception) Handles DragDropProcess.ErrorOccurred
        ' IOExceptions whose lowercased message starts with this text get the reasons below. Any
        ' other failure shows its own message.
        If TypeOf ex Is IO.IOException AndAlso ex.Message.ToLower.StartsWith("the process cannot access the file") Then
            DevExpress.XtraEditors.XtraMessageBox.Show("BMS cannot access the file to upload it, this is typically caused by;" & Environment.NewLine & Environment.NewLine &
                                                       "    The file is already in the process of being uploaded in another record" & Environment.NewLine &
                                                       "    The file is open in another application such as Office, Acrobat etc." & Environment.NewLine &
                                                       "    You don't have permission to read the file" & Environment.NewLine & Environment.NewLine &
                                                       "Please try again after you have checked for the above mentioned possible reasons", "Cannot access file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("BMS could not upload the dropped file:" & Environment.NewLine & Environment.NewLine & ex.Message, "Cannot upload file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' An unchanged title returns before saving. The reopen message is skipped on the very first
    ''' save, which comes from Connect setting the initial value.
    ''' </summary>
    Private Sub luResolution_EditValueChanged(sender As Object, e As EventArgs) Handles luResolution.EditValueChanged
        ' update the setting
        If Program.Settings.Client.RDPResolution = CType(luResolution.EditValue, RDPResolutionInfo).Title Then Return
        Dim isFirstTime = String.IsNullOrEmpty(Program.Settings.Client.RDPResolution)
        Program.Settings.Client.RDPResolution = CType(luResolution.EditValue, RDPResolutionInfo).Title
        Program.Settings.Save()
        If Not isFirstTime Then
            XtraMessageBox.Show("Preference saved, please close and reopen the TBS Pricing Tool to use this setting")
        End If
    End Sub

    ''' <summary>
    ''' Saves the current size of the RDP control as the preferred resolution, with a floor of 640
    ''' by 480. For example, a 500 by 700 control is saved as 640 by 700.
    ''' </summary>
    Private Sub btnSetCurrent_Click(sender As Object, e As EventArgs) Handles btnSetCurrent.Click
        Dim width = RDPClient.Width
        Dim height = RDPClient.Height
        If width < 640 Then
            width = 640
        End If
        If height < 480 Then
            height = 480
        End If

        Dim res = New RDPResolutionInfo(width, height)
        ' update the setting
        If Program.Settings.Client.RDPResolution = res.Title Then Return
        Dim isFirstTime = String.IsNullOrEmpty(Program.Settings.Client.RDPResolution)
        Program.Settings.Client.RDPResolution = res.Title
        Program.Settings.Save()
        If Not isFirstTime Then
            XtraMessageBox.Show("Preference saved, please close and reopen the TBS Pricing Tool to use this setting")
        End If
    End Sub

    ''' <summary>
    ''' Connecting waits until the form is first displayed, after Load has created DragDropProcess.
    ''' </summary>
    Private Sub frmPritetroRDP_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Connect()
    End Sub
End Class

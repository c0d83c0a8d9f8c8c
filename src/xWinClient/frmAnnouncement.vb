' Shows and edits one announcement record: it binds the record's fields to editors, builds a
' standard header and footer into the rich-text body, keeps a list of recipient filters and can
' preview or email the announcement as a PDF. Each document loaded into the rich editor goes
' through UpdateContent, which lays out the page once and then stamps the document's Description
' with "BMSv2" so later loads leave the layout alone. The header shows the document Title through
' a field, and txtTitle_Leave refreshes that field. Broadcasting saves first, then asks the
' communication client to send, and clearing the last broadcast date allows sending again.
Imports DevExpress.Data.Filtering
Imports DevExpress.Office.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUtils

Namespace xWinClient
Public Class frmAnnouncement
    Inherits BaseDetailForm

    ''' <summary>
    ''' Gives Objects.Announcement as the detail type; the Announcement property relies on
    ''' DetailItem holding this type.
    ''' </summary>
    Public Overrides Function DetailItemType() As Type
        Return GetType(Objects.Announcement)
    End Function

    ''' <summary>
    ''' The DocumentLoaded handler is attached after InitializeComponent, once the editor exists, so
    ''' every document the editor loads, including the bound content, passes through UpdateContent.
    ''' </summary>
    Sub New(ByVal ID As Object, Optional ByVal OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        ' This call is required by the designer.
        InitializeComponent()
        HeaderColor = Belnorex.Resources.Colors.General.Lighter(50)
        AddHandler BelnorexRichEdit1.Edit.DocumentLoaded, AddressOf BelnorexRichEdit1_DocumentLoaded
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub BelnorexRichEdit1_DocumentLoaded(sender As Object, e As EventArgs)
        UpdateContent()
    End Sub

    ''' <summary>
    ''' Only defers to the base save; SimpleButton1_Click uses the returned Boolean to decide
    ''' whether to go on and broadcast.
    ''' </summary>
    Public Overrides Function Save() As Boolean

        Return MyBase.Save

    End Function

    ''' <summary>
    ''' Typed access to the base form's DetailItem; setting it replaces the item the form edits.
    ''' </summary>
    Public Property Announcement As Objects.Announcement
        Get
            Return DetailItem
        End Get
        Set(ByVal value As Objects.Announcement)
            DetailItem = value
        End Set
    End Property

    ''' <summary>
    ''' The rich editor binds through RtfText, so Content holds RTF. lstFilter binds its DataSource
    ''' to the Filter collection, so entries added from the popup menu appear in the list. The last
    ''' binding keeps the form's header title equal to the announcement Title.
    ''' </summary>
    Protected Overrides Sub BindControls()

        Bind(BelnorexRichEdit1.Edit, "RtfText", Objects.Announcement.Fields.Content)
        Bind(txtTitle, Objects.Announcement.Fields.Title)
        Bind(chkUserVisibility, Objects.Announcement.Fields.UserVisibility)
        Bind(chkIsImportant, Objects.Announcement.Fields.IsImportant)
        Bind(luCategory, Objects.Announcement.Fields.Category, BindType.ObjectProperty)
        Bind(dteArchive, Objects.Announcement.Fields.ArchivedOn)
        Bind(chkDraft, Objects.Announcement.Fields.IsDraft)
        Bind(chkHideRecipients, Objects.Announcement.Fields.IsBcc)
        Bind(dteAnnounceOn, Objects.Announcement.Fields.AnnouncedOn)
        Bind(luAnnouncedBy, Objects.Announcement.Fields.AnnouncedBy, True)
        Bind(lstFilter, "DataSource", Objects.Announcement.Fields.Filter)
        Bind(bteBroadcast, Objects.Announcement.Fields.LastBroadcastedOn)
        Bind(chkHTML, Objects.Announcement.Fields.SendAsHTML)
        Bind(Me, "HeaderDetailTitle", Objects.Announcement.Fields.Title)

    End Sub

    ''' <summary>
    ''' Nothing happens without a record. The layout below runs only for documents that don't yet
    ''' carry the "BMSv2" marker.
    ''' </summary>
    Private Sub UpdateContent()
        Dim section As Section
        Dim hej As ParagraphProperties
        Dim pageWidth As Single
        Dim headerPart As SubDocument
        Dim paragraph As Paragraph
        Dim _Tabs As TabInfoCollection
        Dim footerPart As SubDocument
        Dim par As Paragraph
        Dim _Tabs2 As TabInfoCollection
        Dim p As Paragraph
        If DetailItem Is Nothing Then
            Exit Sub
        End If

        ' The marker is written in the same pass that builds the layout. Because the Load handler
        ' exports all document properties to RTF, the marker stays in the stored Content, so a
        ' saved announcement is not laid out again on its next load.
        If String.IsNullOrEmpty(BelnorexRichEdit1.Edit.Document.DocumentProperties.Description) OrElse BelnorexRichEdit1.Edit.Document.DocumentProperties.Description <> "BMSv2" Then
            BelnorexRichEdit1.Edit.Document.BeginUpdate()
            ' This title text must match the one built in txtTitle_Leave, which compares against
            ' it to decide whether to refresh the header field.
            BelnorexRichEdit1.Edit.Document.DocumentProperties.Title = $"BRALEDOR Announcement ({Announcement.Title}) - {Announcement.AnnouncedOn:dd-MMM-yy}"
            BelnorexRichEdit1.Edit.Document.DocumentProperties.Description = "BMSv2"
            BelnorexRichEdit1.Edit.Document.EndUpdate()

            'Set margins for page
            section = BelnorexRichEdit1.Edit.Document.Sections(0)
            ' These values are in the editor's document unit, which the Load handler sets to
            ' centimetres.
            section.Margins.Left = 1
            section.Margins.Right = 1
            section.Margins.Top = 2
            section.Margins.Bottom = 1.2
            section.Margins.HeaderOffset = 0.5
            section.Margins.FooterOffset = 1.2
            section.Page.PaperKind = System.Drawing.Printing.PaperKind.A4
            ' pageWidth is read after the paper is set to A4, so the tab positions and image
            ' checks below use A4 width.
            pageWidth = section.Page.Width
            headerPart = section.BeginUpdateHeader()
            ' Clearing the whole header first means a rebuild never stacks a second logo or title
            ' on top of the old one.
            headerPart.Delete(headerPart.Range)

            'First add logo
            hej = headerPart.BeginUpdateParagraphs(headerPart.Range)
            hej.Alignment = ParagraphAlignment.Left

            ' The logo goes at the very start of the header, ahead of the Title field appended
            ' next.
            headerPart.Images.Insert(headerPart.Range.Start, Belnorex.Resources.Images.BraledorLogoSvg.ToImage(75)).Size = New SizeF(0.5, 0.5)

            'Add Title
            'Add fields Title (Important), AnnounceOn date and AnnoucedBy User.
            headerPart.Fields.Create(headerPart.AppendText("Title"))
            headerPart.Fields.Update()
            headerPart.EndUpdateParagraphs(hej)

            'Add tap after image and title field
            paragraph = headerPart.Paragraphs.Append()
            hej = headerPart.BeginUpdateParagraphs(paragraph.Range)
            _Tabs = paragraph.BeginUpdateTabs(True)
            _Tabs.Add(New TabInfo With {
                      .Leader = TabLeaderType.Underline,
                      .Alignment = TabAlignmentType.Right,
                      .Position = pageWidth - section.Margins.Right - section.Margins.Left})
            paragraph.EndUpdateTabs(_Tabs) 'Change document
            headerPart.EndUpdateParagraphs(hej)
            headerPart.InsertText(paragraph.Range.Start, ChrW(9))

            'Update headerpart
            section.EndUpdateHeader(headerPart)

            'Add footer section
            footerPart = section.BeginUpdateFooter()
            footerPart.Delete(footerPart.Range)

            'Add a paragraph for the page numbering
            par = footerPart.Paragraphs(0)
            hej = footerPart.BeginUpdateParagraphs(par.Range)
            ' Six points are converted to document units and then to centimetres, because the
            ' editor works in centimetres.
            hej.SpacingAfter = Units.DocumentsToCentimetersF(Units.PointsToDocumentsF(6))
            _Tabs2 = par.BeginUpdateTabs(True)
            _Tabs2.Add(New TabInfo With {
                      .Leader = TabLeaderType.Underline,
                      .Alignment = TabAlignmentType.Right,
                      .Position = (pageWidth - section.Margins.Right - section.Margins.Left)})
            par.EndUpdateTabs(_Tabs2)
            footerPart.EndUpdateParagraphs(hej)
            ' This is the same underline rule as in the header, now placed at the top of the
            ' footer.
            footerPart.InsertText(par.Range.Start, ChrW(9))

            'Add new paragraph with the pagenumbers
            p = footerPart.Paragraphs.Append()
            hej = footerPart.BeginUpdateParagraphs(p.Range)
            hej.Alignment = ParagraphAlignment.Right
            footerPart.AppendText("Page: ")
            footerPart.Fields.Create(footerPart.AppendText("Page"))
            footerPart.AppendText(" of ")
            footerPart.Fields.Create(footerPart.AppendText("NumPages"))
            footerPart.Fields.Update()
            footerPart.EndUpdateParagraphs(hej)

            section.EndUpdateFooter(footerPart)

            'Check images so they are not bigger than a page.
            For Each image In BelnorexRichEdit1.Edit.Document.Images
                Dim s = BelnorexRichEdit1.Edit.Document.GetSection(image.Range.Start)
                Dim leftInd = s.Margins.Left
                Dim el As Object = BelnorexRichEdit1.Edit.DocumentLayout.GetElement(image.Range.Start, DevExpress.XtraRichEdit.API.Layout.LayoutType.InlinePictureBox)
                If el Is Nothing Then el = BelnorexRichEdit1.Edit.DocumentLayout.GetElement(image.Range.Start, DevExpress.XtraRichEdit.API.Layout.LayoutType.FloatingPicture)
                If el IsNot Nothing Then
                    Dim startPos = DevExpress.Office.Utils.Units.TwipsToCentimetersF(el.Bounds.Left)
                    Dim imageWidth = image.Size.Width
                    Dim endPos = startPos + imageWidth
                    Dim pageFreeWidth = pageWidth - startPos - s.Margins.Right
                    ' Only images whose right edge passes the right margin are shrunk. Both axes get
                    ' the same ratio, so the aspect ratio is kept. Example: start 3 cm, width 20
                    ' cm on a 21 cm page with 1 cm margins gives end 23 > 20, free width 21 - 3 -
                    ' 1 = 17, ratio 0.85.
                    If endPos > pageWidth - s.Margins.Right Then
                        'shrink image
                        Dim ratio = pageFreeWidth / imageWidth
                        image.ScaleX *= ratio
                        image.ScaleY *= ratio
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The visibility check editor takes its flags from the enum, so several visibility values can
    ''' be combined. Users and categories are loaded into the lookups asynchronously.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        chkUserVisibility.Properties.SetFlags(GetType(Objects.AnnouncementUserVisibilityEnum))
        SetupLookupEditAsync(Of Belnorex.Data.Objects.User)(luAnnouncedBy)
        SetupLookupEditAsync(Of Belnorex.Data.Objects.AnnouncementCategory)(luCategory)

    End Sub

    Private Sub frmAnnouncement_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Users without the create-on-behalf permission cannot change who made the announcement.
        If Not DataExtensions.Allowed(Belnorex.Security.SecuritySystem.Structure.Announcement.CreateOnBehalf, Session.UserId) Then luAnnouncedBy.Properties.ReadOnly = True
        BelnorexRichEdit1.Edit.Unit = DevExpress.Office.DocumentUnit.Centimeter
        BelnorexRichEdit1.Edit.ActiveViewType = RichEditViewType.PrintLayout
        ' Exporting every document property keeps Title and the "BMSv2" Description in the RTF,
        ' which UpdateContent depends on to skip the rebuild.
        BelnorexRichEdit1.Edit.Options.Export.Rtf.ExportedDocumentProperties = DevExpress.XtraRichEdit.Export.DocumentPropertyNames.All

    End Sub

    ''' <summary>
    ''' Button 0 opens the add-filter menu just below the button, at its bottom-left corner
    ''' converted to screen coordinates. Button 1 empties the whole filter collection.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        If e.Button.Index = 0 Then
            Dim p = CType(ButtonEdit1.GetViewInfo(), ButtonEditViewInfo).ButtonInfoByButton(e.Button)
            Dim pt As New System.Drawing.Point(p.Bounds.Left, p.Bounds.Bottom)
            pt = ButtonEdit1.PointToScreen(pt)
            PopupMenu1.ShowPopup(pt)
        ElseIf e.Button.Index = 1 Then
            Announcement.Filter.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Each add handler follows the same pattern: a lookup dialog returns Nothing on cancel,
    ''' otherwise the chosen object is wrapped in a matching filter entry and added.
    ''' </summary>
    Private Sub btnAddUser_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAddUser.ItemClick
        Dim user = XtraInputBoxHelper.ShowLookup(Of Objects.User)("Add User", "Select User")
        If user IsNot Nothing Then
            Announcement.Filter.Add(Objects.AnnouncementFilter.User(user))
        End If
    End Sub

    Private Sub btnAddDealer_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAddDealer.ItemClick
        Dim dealer = XtraInputBoxHelper.ShowLookup(Of Objects.Dealer)("Add Dealer", "Select Dealer")
        If dealer IsNot Nothing Then
            Announcement.Filter.Add(Objects.AnnouncementFilter.Dealer(dealer))
        End If
    End Sub

    Private Sub btnAddDealerCategory_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAddDealerCategory.ItemClick
        Dim obj = XtraInputBoxHelper.ShowLookup(Of Objects.DealerCategory)("Add Dealer Category", "Select Category")
        If obj IsNot Nothing Then
            Announcement.Filter.Add(Objects.AnnouncementFilter.DealerCategory(obj))
        End If
    End Sub

    Private Sub btnAddDealerGroup_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAddDealerGroup.ItemClick
        Dim obj = XtraInputBoxHelper.ShowLookup(Of Objects.DealerGroup)("Add Dealer Group", "Select Group")
        If obj IsNot Nothing Then
            Announcement.Filter.Add(Objects.AnnouncementFilter.DealerGroup(obj))
        End If
    End Sub

    ''' <summary>
    ''' The "vendor" filter is picked from DealerManufacturer records.
    ''' </summary>
    Private Sub btnAddDealerVendor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAddDealerVendor.ItemClick
        Dim obj = XtraInputBoxHelper.ShowLookup(Of Objects.DealerManufacturer)("Add Dealer Vendor", "Select Vendor")
        If obj IsNot Nothing Then
            Announcement.Filter.Add(Objects.AnnouncementFilter.DealerVendor(obj))
        End If
    End Sub

    Private Sub dteArchive_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles dteArchive.ButtonClick
        ' Setting the value to Nothing clears ArchivedOn through the binding, so the announcement
        ' is no longer archived.
        If e.Button.Kind = ButtonPredefines.Clear Then
            dteArchive.EditValue = Nothing
        End If
    End Sub

    Private Sub dteArchive_EditValueChanged(sender As Object, e As EventArgs) Handles dteArchive.EditValueChanged

    End Sub

    ''' <summary>
    ''' A local check stops a second send early. The server can still answer AlreadyBroadcasted,
    ''' which is handled the same way.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        If Announcement.LastBroadcastedOn.HasValue Then
            XtraMessageBox.Show("This announcement has already been broadcasted. Clear last broadcast date if you wish to broadcast this announcement again")
            Exit Sub
        End If
        ' Only Yes goes on; No and Cancel both leave the record unsaved and unsent.
        If XtraMessageBox.Show("Save this announcement and then email each user a PDF of this announcement?", "Save and Send?", Windows.Forms.MessageBoxButtons.YesNoCancel, Windows.Forms.MessageBoxIcon.Question) = DialogResult.Yes Then
            If Save() Then
                Dim res = CommunicationModule.CurrentBmsClient.BroadcastAnnouncementViaEmail(Announcement.ID, 0)
                If res = Communication.Services.BroadcastResultEnum.AlreadyBroadcasted Then
                    XtraMessageBox.Show("This announcement has already been broadcasted. Clear last broadcast date if you wish to broadcast this announcement again")
                    Exit Sub
                ElseIf res = Communication.Services.BroadcastResultEnum.BroadcastError Then
                    XtraMessageBox.Show("An error occurred whilst trying to broadcast the announcement, please check server logs for more information")
                    Exit Sub
                Else
                    'Success!
                    Announcement.Reload()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Any button on this editor asks for confirmation. Clearing LastBroadcastedOn lets the
    ''' broadcast button pass its first check again.
    ''' </summary>
    Private Sub bteBroadcast_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles bteBroadcast.ButtonClick
        If XtraMessageBox.Show("Are you sure you wish to clear the broadcast date? This will allow you to re-broadcast the announcement", "Clear Broadcast Date", Windows.Forms.MessageBoxButtons.YesNoCancel, Windows.Forms.MessageBoxIcon.Question) = DialogResult.Yes Then
            Announcement.LastBroadcastedOn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A right click on the filter list opens its popup menu.
    ''' </summary>
    Private Sub ListBoxControl1_MouseUp(sender As Object, e As MouseEventArgs) Handles lstFilter.MouseUp
        If e.Button = MouseButtons.Right Then
            Belnorex.Extensions.PopupMenuHelper.ShowPopup(lstFilter, e, True)
        End If
    End Sub

    ''' <summary>
    ''' The PDF is rendered into memory and the stream is passed to the PDF viewer form.
    ''' </summary>
    Private Sub btnPreviewPDF_Click(sender As Object, e As EventArgs) Handles btnPreviewPDF.Click
        Using ms As New IO.MemoryStream
            Announcement.ExportToPDF(ms)
            xUi.DefaultFormHandler.Handler.OpenForm(Of frmPdfViewer)(False, Nothing, FormHandlerBase.OpenFormType.Undefined, ms, True)
        End Using
    End Sub

    ''' <summary>
    ''' Each new record is handed to the attachment grid so the attachments follow the announcement
    ''' being shown.
    ''' </summary>
    Private Sub frmAnnouncement_ItemChanged() Handles Me.ItemChanged
        If DetailItem Is Nothing Then Exit Sub

        gridAttachment.DetailItem = Announcement
        AddHandler DetailItem.Changed, AddressOf DetailItem_Changed

    End Sub

    Private Sub DetailItem_Changed(sender As Object, e As DevExpress.Xpo.ObjectChangeEventArgs)
    End Sub

    ''' <summary>
    ''' Refreshing header fields on every keystroke is slow, so the Title field is updated only when
    ''' focus leaves the box, and only if the title text changed. Field 0 is the Title field that
    ''' UpdateContent creates first in the header.
    ''' </summary>
    Private Sub txtTitle_Leave(sender As Object, e As EventArgs) Handles txtTitle.Leave
        If Announcement Is Nothing Then Exit Sub
        Dim title As String = $"BRALEDOR Announcement ({Announcement.Title}) - {Announcement.AnnouncedOn:dd-MMM-yy}"
        'DxRichEditControl is too slow to refresh first heading as there are many fields, so we updating it here to speed up the process. However it needs to be refreshed manually when lossing focus
        If BelnorexRichEdit1.Edit.Document.DocumentProperties.Title <> title Then
            BelnorexRichEdit1.Edit.Document.DocumentProperties.Title = title
            Dim header As SubDocument = BelnorexRichEdit1.Edit.Document.Sections(0).BeginUpdateHeader()
            header.Fields(0).Update() 'Update the Heading field to display the new Title
            BelnorexRichEdit1.Edit.Document.Sections(0).EndUpdateHeader(header)
        End If
    End Sub
End Class
End Namespace

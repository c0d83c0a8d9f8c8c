' Builds the sale detail form and saves it. The constructor colours the header and marks the note
' and task tabs. Save notes whether Status changed before calling the base save, and reports the
' change only if that save succeeds.
Imports Belnorex.Data.Objects
Imports Belnorex.Communication
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports System.ComponentModel

Partial Public Class frmSale
    Inherits Belnorex.xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    Private fShown As Boolean = False

    Private NeedToClose As Boolean = False
    Private SitesCollection As New BindingList(Of Entity)
    Private ShowNonSubmittedFinancials As Boolean = False

    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' MyBase settings
        MyBase.HeaderColor = Colors.Sale.Lighter(50)

        ' The three note tabs share one icon and differ only by the client, sale or job marker
        ' colour.
        CType(tabNotesClient.CaptionImageOptions, DevExpress.Utils.ImageCollectionImageOptions).Image = CType(Images.Note16, Image).AddRoundedMarker(Colors.Client, 8, 2, ContentAlignment.BottomRight)
        CType(tabNotesSale.CaptionImageOptions, DevExpress.Utils.ImageCollectionImageOptions).Image = CType(Images.Note16, Image).AddRoundedMarker(Colors.Sale, 8, 2, ContentAlignment.BottomRight)
        CType(tabNotesJob.CaptionImageOptions, DevExpress.Utils.ImageCollectionImageOptions).Image = CType(Images.Note16, Image).AddRoundedMarker(Colors.Job, 8, 2, ContentAlignment.BottomRight)

        CType(tabTask.CaptionImageOptions, DevExpress.Utils.ImageCollectionImageOptions).Image = CType(Images.Task16, Image).AddRoundedMarker(Colors.Sale, 8, 2, ContentAlignment.BottomRight)

        layMain.Dock = DockStyle.Fill
    End Sub

    Public Overrides Function DetailItemType() As System.Type
        Return GetType(Sale)
    End Function

    Public Overrides Sub MakeNoteVisible(ByVal Note As Note)
        GridSaleNotes.MakeNoteVisible(Note)
    End Sub

    Public Overrides Function Save() As Boolean
        PostAllValues()

        ' This must run before MyBase.Save, which is called next.
        Dim ChangeStatus As Boolean = Sale.ChangedMembers.Exists(Function(m) m.Name = "Status")

        Dim Result As Boolean = MyBase.Save()
        If Result And ChangeStatus Then
            ' If no original status is held, -1 is sent as the old status.
            Dim OldStatus As Integer = -1
            If OriginalStatus IsNot Nothing Then OldStatus = OriginalStatus.ID

            CommunicationModule.CurrentBmsClient.ProcessSaleStatusChange(Sale.ID, OldStatus, 0)
            ' The next status change is reported from this status, not the one the form opened
            ' with.
            OriginalStatus = Sale.Status
        End If

        Return Result
    End Function

End Class

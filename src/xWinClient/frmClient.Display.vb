' Adjusts the client detail form's display: it reports Entity as its detail item type, passes note
' visibility on to the note grid, and after the base GUI refresh shows or hides the parent-client
' controls.
Imports DevExpress.Data.Filtering
Imports Belnorex.Core.Classes
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.xUi.BaseBarCommands
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar
Imports DevExpress.Xpo
Imports Belnorex.xUi
Imports Belnorex.Communication.Client
Imports Belnorex.xDiag

Namespace xWinClient
Partial Public Class frmClient
    Inherits Belnorex.xUi.BaseDetailForm

#Region "Properties & Member"
    Public Overrides Function DetailItemType() As Type
        Return GetType(Entity)
    End Function
    Public Overrides Sub MakeNoteVisible(ByVal Note As Note)
        GridNoteList1.MakeNoteVisible(Note)
    End Sub
    Public Overrides Sub UpdateGUI()
        MyBase.UpdateGUI()
        ' The parent-client layout item is shown only while the client has a parent entity.
        lciParentClient.SetVisible(Client.ParentEntity IsNot Nothing)

        ' Only the "Link Existing Client as Parent Client" header button (tag linkparent) is
        ' considered, shown or hidden. The other header buttons are left unchanged.
        Dim headerButton = lcgLinkedClient.CustomHeaderButtons.Where(Function(hb) hb.Properties.Tag = "linkparent").FirstOrDefault
        If headerButton IsNot Nothing Then
            ' Linking a parent is offered only when the client has neither a parent nor any sites,
            ' so a client with even one site hides the button.
            headerButton.Properties.Visible = (Me.Client.ParentEntity Is Nothing AndAlso Me.Client.Sites.Count = 0)
        End If
    End Sub


#End Region

End Class
End Namespace

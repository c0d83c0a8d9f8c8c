' Provides an admin editor for dealer P2P term records on top of AdminDetailBase. On load it tells
' the base class which record type to list and hands over the list, save, cancel and add controls.
' The base class then drives record selection, and BindControls attaches the version and HTML
' editors to the selected record. A right-click menu on the list deletes the selected records
' through the shared Session, commits once, and reloads the list.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils

Public Class AdminP2P : Inherits AdminDetailBase

    ''' <summary>
    ''' Typed view over the base class's SelectedRecord; it is Nothing when no record is selected,
    ''' which BindControls checks before binding.
    ''' </summary>
    Private Property SelectedP2PTerm As DealerP2PTerms
        Get
            Return CType(SelectedRecord, DealerP2PTerms)
        End Get
        Set(value As DealerP2PTerms)
            SelectedRecord = value
        End Set
    End Property

    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        If SelectedP2PTerm IsNot Nothing Then

            Bind(txtVersion, SelectedP2PTerm, DealerP2PTerms.Fields.TermVersion, BindType.Control, "")
            Bind(txtTermsHTML, SelectedP2PTerm, DealerP2PTerms.Fields.TermsHtml, BindType.Control, "")
            ' A MaxLength of 0 removes the editor's length limit, so long HTML terms are not cut
            ' off.
            txtTermsHTML.Properties.MaxLength = 0
        End If
    End Sub

    Private Sub AdminQuotetool_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' Runs only outside the designer; the display and value members make the list show
            ' each version while keying rows by ID.
            ListType = GetType(DealerP2PTerms)
            lstCategory.DisplayMember = DealerP2PTerms.Fields.TermVersion.PropertyName
            lstCategory.ValueMember = DealerP2PTerms.Fields.ID.PropertyName

            RecordListControl = lstCategory
            SaveLayoutItem = lciSave
            CancelLayoutItem = lciCancel
            SaveCloseLayoutItem = lciSaveClose
            DetailGroupLayoutItem = lcgDetail
            AddButtonControl = btnAdd
        End If

    End Sub


    Public Property AdditionalCriteria As CriteriaOperator

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub

    Private Sub lstCategory_MouseClick(sender As Object, e As MouseEventArgs) Handles lstCategory.MouseClick
        If e.Button = MouseButtons.Right Then
            Dim m = New DevExpress.Utils.Menu.DXPopupStandardMenu(New DevExpress.Utils.Menu.DXPopupMenu())
            m.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete",
                Sub(menuitem As Object, arg As EventArgs)
                    Using New WaitHelper()

                        ' The indices are copied first because deselecting items inside the loop
                        ' changes SelectedIndices.
                        Dim iItemsToDelete = New List(Of Integer)
                        For Each i In lstCategory.SelectedIndices
                            iItemsToDelete.Add(i)
                        Next
                        For Each i In iItemsToDelete
                            ' Reads the ID from the list row and loads the object by key from the
                            ' shared Session; if no object is found, that row is skipped.
                            Dim recordId = CInt(CType(lstCategory.GetItem(i), ViewRecord)(DealerP2PTerms.Fields.ID))
                            Dim oItemtoDelete = Session.GetObjectByKey(Of DealerP2PTerms)(recordId)
                            lstCategory.MakeItemVisible(i)
                            lstCategory.SetSelected(i, False)

                            If oItemtoDelete IsNot Nothing Then oItemtoDelete.Delete(False)
                        Next

                        ' A single commit saves all deletions together, and ReloadRecords then
                        ' refreshes the list.
                        Session.CommitChanges()
                        ReloadRecords()
                    End Using
                End Sub, Belnorex.Resources.Images.Delete16))
            m.Show(lstCategory, e.Location)
        End If
    End Sub

    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCategory.SelectedIndexChanged

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

    End Sub
End Class

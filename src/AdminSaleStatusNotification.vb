' Provides an admin screen for sale status notifications: a grid lists every notification, and the
' focused row is edited in a detail layout beside it. The form loads the grid asynchronously
' through the form's Session. Focusing a row rebinds the detail editors to that row. Save and
' Cancel act on the whole Session, so they cover every edited row at once, not just the focused
' one.
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Extensions

Partial Public Class AdminSaleStatusNotification
    Inherits AdminBase

    ''' <summary>
    ''' Holds the grid's data; it is rebuilt and the old one disposed on every reload.
    ''' </summary>
    Dim fCollection As DevExpress.Xpo.XPCollection

    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()

        ' Save and Cancel are enabled only while the Session holds uncommitted changes.
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The form owns its Session and releases it together with the form.
    ''' </summary>
    Private Sub AdminGeneric_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Session IsNot Nothing Then
            Session.Dispose()
        End If
    End Sub
    Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Skipped in the designer so that opening the form there does not query the data store.
        If Not DesignMode Then
            ReloadCollection()
            SetDetailView()
            lstUsers.DisplayMember = "Full"
        End If
    End Sub
    Private Sub ReloadCollection()
        ' The grid is unbound before the old collection is disposed, so it never shows a disposed
        ' source.
        grdAdmin.DataSource = Nothing
        If fCollection IsNot Nothing Then
            fCollection.Dispose()
        End If
        grdAdmin.Hide()
        BelnorexLoading1.Start()
        fCollection = Session.GetCollection(GetType(Data.Objects.SaleStatusNotification), CType(Nothing, DevExpress.Data.Filtering.CriteriaOperator), True, CType(Nothing, DevExpress.Xpo.SortProperty()), False, False)
        ' The callback runs once loading finishes; it reveals the grid again, stops the loading
        ' indicator and reports any error.
        fCollection.LoadAsync(Sub(results, ex)
                                  grdAdmin.Show()
                                  BelnorexLoading1.Stop()
                                  If ex IsNot Nothing Then
                                      XtraMessageBox.Show("On Load Error: " & ex.Message)
                                  End If
                              End Sub)
        ' The grid is bound as soon as the load starts, so rows appear once the asynchronous load
        ' fills the collection.
        grdAdmin.DataSource = fCollection
        grdvAdmin.BestFitColumns()

    End Sub
    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Session.CommitChanges()
        Catch ex As Exception
            XtraMessageBox.Show("On Save Error: " & ex.Message)
        End Try
    End Sub
    Private Sub btnCancel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        ' New objects are gathered into a separate list first, so deleting them does not change
        ' fCollection while it is being enumerated.
        Dim lst As New List(Of Data.Objects.BaseObject)
        For Each i As Data.Objects.BaseObject In fCollection
            If i.IsNew Then
                lst.Add(i)
            End If
        Next
        Do While lst.Count <> 0
            Dim i As Data.Objects.BaseObject = lst(0)
            lst.Remove(i)
            i.Delete(False)
        Loop
        ' Objects that already exist in storage are then restored to their stored values, which
        ' discards unsaved edits.
        Session.ReloadChangedObjects()
    End Sub
    Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles grdvAdmin.CustomRowCellEdit
        If e.CellValue IsNot Nothing AndAlso TypeOf e.CellValue Is System.Drawing.Color Then
            ' A color editor is assigned only when the column lacks one, so later cells in that
            ' column reuse it.
            If e.Column.ColumnEdit Is Nothing OrElse Not TypeOf e.Column.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemColorEdit Then
                e.Column.ColumnEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
                e.RepositoryItem = e.Column.ColumnEdit
            End If
        End If
    End Sub
    Private Sub grdvAdmin_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdvAdmin.FocusedRowChanged
        SetDetailView()
    End Sub
    Private ReadOnly Property StatusNotification As Data.Objects.SaleStatusNotification
        Get
            ' Returns Nothing when no row is focused or the row is not a notification, and
            ' SetDetailView then hides the detail layout.
            Return (TryCast(grdvAdmin.GetFocusedRow, Data.Objects.SaleStatusNotification))
        End Get
    End Property
    ''' <summary>
    ''' Runs on load and on every change of focused row, rebinding every editor to the current
    ''' notification.
    ''' </summary>
    Private Sub SetDetailView()
        If StatusNotification IsNot Nothing Then
            LayoutControl1.Visible = True
            SetupLookupEdit(Of Data.Objects.SaleStatus)(luStatus, Nothing, False, False)

            txtComment.Bind(StatusNotification, "Comment")
            chkInactive.Bind(StatusNotification, "IsInactive")
            txtMessage.Bind(StatusNotification, "Message")
            txtReminderDays.Bind(StatusNotification, "ReminderDays")
            chkReminder.Bind(StatusNotification, "SetReminder")
            chkSendENS.Bind(StatusNotification, "SendENS")
            luStatus.Bind(StatusNotification, New DevExpress.Data.Filtering.OperandProperty("Status"), CType(-1, xUtils.BindType), Nothing)
            txtTitle.Bind(StatusNotification, "Title")

            chkDealerAccountOfficers.Bind(StatusNotification, "ToDealerAccountsOfficer")
            chkDealerPrincipals.Bind(StatusNotification, "ToDealerPrincipal")
            chkDealerSalesCoordinators.Bind(StatusNotification, "ToDealerSalesCoordinator")
            chkPartnerSupportAccounts.Bind(StatusNotification, "ToPartnerSupportAccounts")
            chkPartnerSupportManager.Bind(StatusNotification, "ToPartnerSupportManager")
            chkSalesPerson.Bind(StatusNotification, "ToSalesPerson")
            ' The user list shows the notification's own ToUsers collection, so Remove below edits
            ' it directly.
            lstUsers.DataSource = StatusNotification.ToUsers

            colTitle.Bind("Title")
            colObsolete.Bind("IsObsolete")
        Else
            LayoutControl1.Visible = False
        End If

    End Sub

    Private Sub WindowsUIButtonPanel1_Click(sender As Object, e As EventArgs) Handles WindowsUIButtonPanel1.Click

    End Sub


    Private Sub WindowsUIButtonPanel1_ButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        If e.Button.Properties.Caption = "Add" Then
            XtraMessageBox.Show("To Be Completed")
        ElseIf e.Button.Properties.Caption = "Remove" Then
            ' Removal needs both a selected user and a focused notification; otherwise nothing
            ' happens.
            If lstUsers.SelectedItem IsNot Nothing Then
                Dim usr As Data.Objects.User = TryCast(lstUsers.SelectedItem, Data.Objects.User)
                If StatusNotification IsNot Nothing Then
                    StatusNotification.ToUsers.Remove(usr)
                End If
            End If
        End If
    End Sub

    Private Sub ListBoxControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstUsers.SelectedIndexChanged
        ' Keeps Remove usable only while a user is selected in the list.
        WindowsUIButtonPanel1.Buttons("Remove").Properties.Enabled = lstUsers.SelectedItem IsNot Nothing
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The new notification is created in the form's Session, so Save or Cancel covers it like
        ' any other edit.
        Dim Sale As New Data.Objects.SaleStatusNotification(Session)

        fCollection.Add(Sale)
        ' Focusing the new row raises FocusedRowChanged, which binds the detail editors to it
        ' before the title box gets focus.
        grdvAdmin.FocusedRowHandle = grdvAdmin.GetRowHandle(fCollection.IndexOf(Sale))
        txtTitle.Focus()
    End Sub
End Class

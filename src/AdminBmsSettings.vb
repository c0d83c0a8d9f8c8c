' Edits one shared settings record through bound controls. The form also imports lookup values
' from a quote tool server. On load it opens its own session, reads the setting object from it and
' binds each editor to one field of that object. Edits stay pending in the session. A save panel
' appears while a transaction is open, and Save or Cancel then commits or discards the pending
' edits. The lookup import adds missing business units, company types and sectors to the same
' session, so Save also stores them.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Pritetro
Imports Belnorex.xUi

Public Class AdminBmsSettings
    Inherits AdminBase

    ''' <summary>
    ''' The setting object that every editor is bound to; it is set in Load and lives in this form's
    ''' session.
    ''' </summary>
    Private CurrentSetting As Data.Objects.Setting

    Private Sub AdminBmsSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The session must exist before the setting is fetched and the editors are bound, because
        ' each step below uses it.
        SetSession(CreateSession)
        CurrentSetting = Session.GetSetting

        txtTax.Bind(CurrentSetting, Data.Objects.Setting.Fields.CurrentTaxRate)
        txtMaxUpload.Bind(CurrentSetting, Data.Objects.Setting.Fields.MaxFileSizeUploadMb)
        txtNoteLock.Bind(CurrentSetting, Data.Objects.Setting.Fields.NoteAutoLockDayCount)
        txtServer.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolServer)
        txtDomain.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolServerDomain)
        txtUsername.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolServerUsername)
        txtPassword.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolServerPassword)
        txtImport.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolImportFolder)
        chkTBSImportPrice.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSAllowImportPartsPrices)
        chkAutoRegister.Bind(CurrentSetting, Data.Objects.Setting.Fields.AutoAuthoriseClientHardware)
        txtAnnouncement.Bind(CurrentSetting, Data.Objects.Setting.Fields.AnnouncementText)
        txtAnnouncementImportant.Bind(CurrentSetting, Data.Objects.Setting.Fields.AnnouncementImportantText)
        txtShell.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSPricingToolShellPath)
        ' The two part pickers bind to a whole persistent object, and the vendor lookup binds to
        ' its key, unlike the plain value fields.
        btneOEMPart.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSOEMPart, xUtils.BindType.PersistentObject)
        txtInactivityClosureTime.Bind(CurrentSetting, Data.Objects.Setting.Fields.FileInactivityClosureTime)
        txtInactivityWarningTime.Bind(CurrentSetting, Data.Objects.Setting.Fields.FileInactivityWarningTime)
        btneOEMPart.Properties.Session = Session
        btneCommissionPart.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSCommissionPart, xUtils.BindType.PersistentObject)
        btneCommissionPart.Properties.Session = Session
        luVendor.Bind(CurrentSetting, Data.Objects.Setting.Fields.TBSVendor, xUtils.BindType.LookupKey)
        txtNoteNotificationTemplateId.Bind(CurrentSetting, Data.Objects.Setting.Fields.NoteNotificationTemplateId)

        SetupLookupEdit(Of Vendor)(luVendor)
    End Sub


    Sub New()
        InitializeComponent()
        ' The quote tool lookup is set up in the constructor, while the vendor lookup is set up in
        ' Load after its binding.
        SetupLookupEdit(Of QuoteTool)(luQuoteTool)
    End Sub

    Protected Overrides Sub OnTransactionStateChanged()
        MyBase.OnTransactionStateChanged()
        ' Shows Save and Cancel only while the session holds an open transaction.
        pnlSave.Visible = Session.InTransaction
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Session.CommitChanges()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Changed objects are reloaded from the data store first, so bound editors show stored
        ' values again; the pending transaction is then dropped.
        Session.ReloadChangedObjects()
        Session.DropChanges()
    End Sub

    Private Sub txtTax_Enter(sender As Object, e As EventArgs) Handles txtTax.Enter
        txtTax.SelectAll()
    End Sub

    Private Sub btnUpdateTBSLookup_Click(sender As Object, e As EventArgs) Handles btnUpdateTBSLookup.Click
        ' All three collections are read before the quote tool check, so the existence tests below
        ' compare against what the session already holds.
        Dim allSectors = Session.GetCollection(Of EntitySectorEltera)()
        Dim allBusinessUnits = Session.GetCollection(Of EntityElteraBusinessUnit)()
        Dim allCompanyTypes = Session.GetCollection(Of EntityCompanyType)()


        Dim qt As QuoteTool = Nothing
        If luQuoteTool.EditValue IsNot Nothing Then
            qt = Session.GetObjectByKey(Of QuoteTool)(CInt(luQuoteTool.EditValue))
        End If

        ' An empty selection or a key with no matching quote tool both stop here, before the wait
        ' form is shown.
        If qt Is Nothing Then

            XtraMessageBox.Show("Please select a quote tool before continuing")
            Exit Sub
        End If

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(frmWaitProgress))
        DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription("Obtaining values...")

        Try

            Dim lookups = DefaultFormHandler.Handler.GetPRITETROServer.GetLookups(qt.FolderLocation, 0)
            For Each bu In lookups.BusinessUnits
                ' A server entry is added only when no existing Id matches. For example, if the
                ' server returns keys 1 and 2 and Id 1 exists, only 2 is added. New objects join
                ' the same collection, so a key repeated in the response is added once.
                If Not allBusinessUnits.Any(Function(o) o.Id = bu.Key) Then
                    allBusinessUnits.Add(New EntityElteraBusinessUnit(Session) With {.Id = bu.Key, .Title = bu.Value})
                End If
            Next

            For Each ct In lookups.CompanyTypes
                If Not allCompanyTypes.Any(Function(o) o.ID = ct.Key) Then
                    allCompanyTypes.Add(New EntityCompanyType(Session) With {.ID = ct.Key, .Title = ct.Value})
                End If
            Next

            For Each ct In lookups.IndustrySectors
                ' The key is converted to Integer before it is compared with the sector ID.
                If Not allSectors.Any(Function(o) o.ID = CInt(ct.Key)) Then
                    allSectors.Add(New EntitySectorEltera(Session) With {.ID = ct.Key, .Title = ct.Value})
                End If
            Next


        Catch ex As Exception
            XtraMessageBox.Show("Error Occurred: " & ex.ToFullMessage)
        Finally
            ' The wait form closes whether the import succeeded or failed. Nothing is committed
            ' here; added objects stay pending until Save.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
        End Try


    End Sub
End Class

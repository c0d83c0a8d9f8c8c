' A Windows form of maintenance buttons, each running a one-off batch job against persistent
' objects through DevExpress XPO. Some jobs read rows from a spreadsheet or CSV with
' DevExpress.Spreadsheet and create or update entities, interest levels, notes or bank BSB
' records. Others recalculate dealer multipliers, add fixed services to chosen sales, resend
' notification notes or reset every user password. Handlers that use the form's Session commit
' after each record, so the rows already processed stay saved if a later row throws. Handlers that
' open their own session from Data.DataModule.CreateSession commit in batches or once at the end,
' and disposing that session discards anything left uncommitted.
Imports DevExpress.Spreadsheet
Imports DevExpress.Xpo


Imports Belnorex.Data.Objects.User
Imports Belnorex.Extensions

Public Class frmMaintenance
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles btnUpdateInvoiceItems.Click
        Dim pj = Session.FindObject(Of Data.Objects.User)((Fields.Dealer.Category.IsManagement = True.ToOperandValue) And
                                                           (Fields.IsPrimaryAccountsOfficer = True.ToOperandValue))

    End Sub


    Private Sub btnClawbackRCTI_Click(sender As Object, e As EventArgs) Handles btnClawbackRCTI.Click


    End Sub

    Private Sub btnFixAllComms_Click(sender As Object, e As EventArgs) Handles btnFixAllComms.Click
        ' Loads every dealer through the form's shared Session and commits after each one, so
        ' dealers already updated stay saved if a later UpdateMultipliers call throws.
        Dim dealers = New XPCollection(Of Data.Objects.Dealer)(Session.This)
        For Each dealer As Data.Objects.Dealer In dealers
            dealer.UpdateMultipliers()
            Session.CommitChanges()
        Next
    End Sub

    Private Sub btnImportStock_Click(sender As Object, e As EventArgs) Handles btnImportStock.Click
    End Sub

    Private Sub SimpleButton1_Click_1(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Does the same work as btnFixAllComms_Click but in a private session with a single commit
        ' after the loop, so an exception part way through leaves nothing saved once the Using
        ' block disposes the session.
        Using dataSession = Data.DataModule.CreateSession
            For Each dealer As Data.Objects.Dealer In dataSession.GetCollection(Of Data.Objects.Dealer)(Nothing, False, Nothing, False, False)
                dealer.UpdateMultipliers()
            Next
            dataSession.CommitChanges()
        End Using
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

    End Sub

    Private Sub btnImportLeads_Click(sender As Object, e As EventArgs) Handles btnImportLeads.Click
        ' Zero-based column indexes into the import sheet; columns 3, 9, 10 and 15 are never read.
        Dim FieldDealer = 0
        Dim FieldSuburb = 1
        Dim FieldArea = 2
        Dim FieldIndustry = 4
        Dim FieldSize = 5
        Dim FieldDelegateType = 6
        Dim FieldIndividualTalkedToFirstName = 7
        Dim FieldIndividualTalkedToLastName = 8
        Dim FieldAE = 11
        Dim FieldStaffFirstName = 12
        Dim FieldStaffLastName = 13
        Dim FieldInterestLevel = 14
        Dim FieldContact1FirstName = 16
        Dim FieldContact1LastName = 17
        Dim FieldContact1Position = 18
        Dim FieldAreaResponsibilities = 19
        Dim FieldContact1Email = 20
        Dim FieldContact1Phone = 21
        Dim FieldContact2FirstName = 22
        Dim FieldContact2LastName = 23
        Dim FieldContact2Position = 24
        Dim FieldPosition2Area = 25
        Dim FieldContact2Email = 26
        Dim FieldContact2Phone = 27
        Dim FieldComments = 28
        Dim FieldTempGUID = 29

        Using open As New OpenFileDialog
            open.Filter = "Excel Sheet|*.xlsm"
            open.Title = "Select import sheet"

            ' Cancelling the dialog leaves before any workbook is loaded or any record is touched.
            If open.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim Path = open.FileName
            Dim wb As New Workbook()

            wb.LoadDocument(Path, DevExpress.Spreadsheet.DocumentFormat.Xlsm)
            ' The workbook must contain a sheet with exactly this name, or the lookup fails before
            ' any row is read.
            Dim sheet As Worksheet = wb.Sheets("BMS Import Sheet")
            Dim usedRange As CellRange = sheet.GetUsedRange()
            Dim CurrentRecord As Data.Objects.Entity
            ' Interest levels are fetched once by fixed keys before the loop, so every row shares
            ' the same objects.
            Dim ThisInterestLevelNone = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(3)
            Dim ThisInterestLevelCool = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(4)
            Dim ThisInterestLevelWarm = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(5)
            Dim ThisInterestLevelHot = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(6)
            For i As Integer = 0 To usedRange.RowCount - 1
                ' A cell stored as a number, such as a phone number, is read as its digits, as in
                ' btnImportGPSiLeads_Click; TextValue alone is Nothing for it.
                Dim Field = Function(column As Integer) If(sheet(i, column).Value.IsNumeric, sheet(i, column).Value.NumericValue.ToString, sheet(i, column).Value.TextValue)
                ' Row 0 is the header row; the Field lambda is built for it but nothing is read
                ' from it.
                If i = 0 Then Continue For
                ' The GUID column makes the import an upsert: an existing entity with that GUID is
                ' updated, otherwise a new one is created. Re-importing the same sheet still adds
                ' another interest level and note to each entity. A cell that does not parse as a
                ' GUID throws, and earlier rows stay committed.
                CurrentRecord = Session.FindObject(Of Data.Objects.Entity)(Data.Objects.Entity.Fields.GUID = Guid.Parse(sheet(i, FieldTempGUID).Value.TextValue).ToOperandValue)
                If CurrentRecord Is Nothing Then
                    CurrentRecord = New Data.Objects.Entity(Session)
                    CurrentRecord.GUID = Guid.Parse(sheet(i, FieldTempGUID).Value.TextValue)
                End If
                CurrentRecord.TradingName = sheet(i, FieldDealer).Value.TextValue
                CurrentRecord.Suburb = sheet(i, FieldSuburb).Value.TextValue
                ' Industry is set only when the cell is numeric, with its value truncated to an
                ' integer key. A text or empty cell leaves the current industry unchanged.
                If sheet(i, FieldIndustry).Value.IsNumeric Then CurrentRecord.Industry = Session.GetObjectByKey(Of Data.Objects.EntityIndustry)(CInt(sheet(i, FieldIndustry).Value.NumericValue))
                CurrentRecord.Contact1FirstName = Field(FieldContact1FirstName)
                CurrentRecord.Contact1LastName = Field(FieldContact1LastName)
                ' Position and area are combined, so "Manager" and "Sales" become "Manager
                ' (Sales)". An empty area still yields "Manager ()".
                CurrentRecord.Contact1Position = String.Format("{0} ({1})", Field(FieldContact1Position), Field(FieldAreaResponsibilities))
                CurrentRecord.Contact1Email = Field(FieldContact1Email)
                CurrentRecord.Contact1Phone = Field(FieldContact1Phone)
                CurrentRecord.Contact2FirstName = Field(FieldContact2FirstName)
                CurrentRecord.Contact2LastName = Field(FieldContact2LastName)
                CurrentRecord.Contact2Position = String.Format("{0} ({1})", Field(FieldContact2Position), Field(FieldPosition2Area))
                CurrentRecord.Contact2Email = Field(FieldContact2Email)
                CurrentRecord.Contact2Phone = Field(FieldContact2Phone)
                ' Each imported row adds a new interest-level record with a fixed lead source,
                ' even when the entity already existed.
                Dim InterestLevel As New Data.Objects.EntityInterestLevel(Session)
                InterestLevel.LeadSource = Session.GetObjectByKey(Of Data.Objects.LeadSource)(19)
                ' Only "Hot", "Warm" and "Just Looking" set a level, and "Just Looking" maps to
                ' the cool level. Any other text leaves InterestLevel unassigned.
                Select Case sheet(i, FieldInterestLevel).Value.TextValue
                    Case "Hot"
                        InterestLevel.InterestLevel = ThisInterestLevelHot
                    Case "Just Looking"
                        InterestLevel.InterestLevel = ThisInterestLevelCool
                    Case "Warm"
                        InterestLevel.InterestLevel = ThisInterestLevelWarm
                End Select
                InterestLevel.Comment = String.Format("Talked to {0} {1}, Comments: {2}", Field(FieldIndividualTalkedToFirstName), Field(FieldIndividualTalkedToLastName), Field(FieldComments))
                CurrentRecord.InterestLevels.Add(InterestLevel)
                Dim newline = Environment.NewLine
                Dim note As New Data.Objects.Note(Session)
                ' Extra sheet columns that have no entity field are kept as labelled lines in a
                ' note.
                note.Notes = $"Company Size: {Field(FieldSize)}{newline}Area: {Field(FieldArea)}{newline}Delegate Type: {Field(FieldDelegateType)}{newline}Telstra AE: {Field(FieldAE)} {Field(FieldStaffFirstName)} {Field(FieldStaffLastName)}"
                ' The note raises a reminder due immediately, assigned to the user with a fixed
                ' key.
                note.ReminderFor = Session.GetObjectByKey(Of Data.Objects.User)(1765)
                note.ReminderDue = Now
                note.ReminderAction = "Vantage lead, follow up and edit record with required data"
                CurrentRecord.Notes.Add(note)
                ' Committing per row means each row's entity, interest level and note are saved
                ' together before the next row is read.
                Session.CommitChanges()
            Next
        End Using
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' Newlines are removed before splitting on commas, so input such as "101,\n102, 103" gives
        ' 101, 102 and 103. An empty entry between commas makes CInt throw before any sale is
        ' changed.
        Dim saleNumbers = XtraInputBoxHelper.ShowMemo("Enter Sale Numbers to import", "Sales", "").Replace(Environment.NewLine, "").Split(",")
        Dim ThisSales = saleNumbers.Select(Function(s) CInt(s.Trim)).ToList
        ' Both products are looked up by exact commission code, limited to products that are not
        ' obsolete.
        Dim ExcludedService = Session.FindObject(Of Data.Objects.VendorServiceProduct)(Data.Objects.VendorServiceProduct.Fields.CommissionCode.Like("SBINDN").AddWith(Data.Objects.VendorServiceProduct.Fields.IsObsolete = False.ToOperandValue, DevExpress.Data.Filtering.GroupOperatorType.And))
        Dim IncludeService = Session.FindObject(Of Data.Objects.VendorServiceProduct)(Data.Objects.VendorServiceProduct.Fields.CommissionCode.Like("SBS2Y").AddWith(Data.Objects.VendorServiceProduct.Fields.IsObsolete = False.ToOperandValue, DevExpress.Data.Filtering.GroupOperatorType.And))
        For Each Sale In ThisSales
            ' Each listed sale receives two new vendor services of quantity 1, one for each
            ' looked-up product.
            Dim ThisSale = Session.GetObjectByKey(Of Data.Objects.Sale)(Sale)
            Dim VendorService1 As New Data.Objects.VendorService(Session)
            ' The service is attached to the sale and given its product before UpdateCommissions
            ' runs, so the commission calculation sees both.
            ThisSale.VendorServices.Add(VendorService1)
            VendorService1.Quantity = 1
            VendorService1.Product = ExcludedService
            VendorService1.UpdateCommissions(False)
            Dim VendorService2 As New Data.Objects.VendorService(Session)
            ThisSale.VendorServices.Add(VendorService2)
            VendorService2.Quantity = 1
            VendorService2.Product = IncludeService
            VendorService2.UpdateCommissions(False)
            ' Committing per sale means sales already processed keep their services if a later
            ' sale number is not found or throws.
            Session.CommitChanges()
        Next
    End Sub

    Private Sub btnImportBSB_Click(sender As Object, e As EventArgs) Handles btnImportBSB.Click
        DevExpress.XtraEditors.XtraMessageBox.Show("This is where you can get the CSV data, http://bsb.auspaynet.com.au/")

        Dim Path As String = ""
        Dim BankAbbreviationPath As String = ""

        ' Two files are needed in turn, the BSB list and the bank abbreviation list. Cancelling
        ' either dialog exits before anything is read.
        Using open As New OpenFileDialog
            open.Filter = "CSV|*.csv"
            open.Title = "Select BSB Sheet"

            If open.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Path = open.FileName
            Else
                Exit Sub
            End If
        End Using
        Using open As New OpenFileDialog
            open.Filter = "CSV|*.csv"
            open.Title = "Select Bank abbreviations"

            If open.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                BankAbbreviationPath = open.FileName
            Else
                Exit Sub
            End If
        End Using

        ' Column indexes used for the abbreviation file, whose third column holds one or more
        ' comma-separated BSB prefixes.
        Dim FieldBSB = 0
        Dim FieldBankName = 1
        Dim FieldBranchName = 2

        ' Column indexes for the BSB file: BSB, bank code, branch, address, suburb, state and
        ' postcode.
        Dim FieldBSB2 = 0
        Dim FieldBankCode = 1
        Dim FieldBranch = 2
        Dim FieldAddress = 3
        Dim FieldSuburb = 4
        Dim FieldState = 5
        Dim FieldPostCode = 6

        Dim wb As New Workbook()
        wb.LoadDocument(Path)
        Dim BSBSheet = DirectCast(wb.Sheets(0), Worksheet)


        Dim wb2 As New Workbook()
        wb2.LoadDocument(BankAbbreviationPath)
        Dim AbbreviationSheet = DirectCast(wb2.Sheets(0), Worksheet)
        ' Maps a BSB prefix to the bank abbreviation from the second file.
        Dim AbbreviationHash = New Dictionary(Of String, String)
        ' Every used row is read, including the first, so a header row in this file is added as an
        ' ordinary entry.
        For i As Integer = 0 To AbbreviationSheet.GetUsedRange.RowCount - 1
            Dim BSB = CType(AbbreviationSheet.Rows(i)(FieldBSB), DevExpress.Spreadsheet.CellRange).Value.TextValue
            Dim BankCode = CType(AbbreviationSheet.Rows(i)(FieldBankName), DevExpress.Spreadsheet.CellRange).Value.TextValue
            ' ToString is used here so a prefix cell stored as a number still comes out as text.
            Dim BSBCodes = CType(AbbreviationSheet.Rows(i)(FieldBranchName), DevExpress.Spreadsheet.CellRange).Value.ToString
            Dim BSBCodeList As New List(Of String)
            ' A cell such as "73, 76" adds two prefixes; a single value is trimmed and added
            ' alone.
            If BSBCodes.Contains(",") Then
                BSBCodeList = BSBCodes.Split(",").Select(Function(r) r.Trim).ToList
            Else
                BSBCodeList.Add(BSBCodes.Trim)
            End If
            For Each BSBCode In BSBCodeList
                Dim ThisBSBCode = BSBCode
                ' Single-digit prefixes are padded to two digits, so "2" is stored as "02" and can
                ' match a BSB such as "062000".
                If ThisBSBCode.Length = 1 Then ThisBSBCode = "0" & BSBCode
                ' Dictionary.Add throws on a duplicate prefix, which aborts the import before any
                ' BSB record is created.
                AbbreviationHash.Add(ThisBSBCode, BankCode)
            Next
        Next


        Using dataSession = Data.DataModule.CreateSession

            For i As Integer = 0 To BSBSheet.GetUsedRange.RowCount - 1
                ' Dashes are stripped, so "062-000" is stored and matched as "062000".
                Dim BSB = CType(BSBSheet.Rows(i)(FieldBSB2), DevExpress.Spreadsheet.CellRange).Value.TextValue.Replace("-", "")
                Dim BSBBankName = CType(BSBSheet.Rows(i)(FieldBankCode), DevExpress.Spreadsheet.CellRange).Value.TextValue
                Dim BSBState = CType(BSBSheet.Rows(i)(FieldState), DevExpress.Spreadsheet.CellRange).Value.TextValue
                Dim BSBBranchName = CType(BSBSheet.Rows(i)(FieldBranch), DevExpress.Spreadsheet.CellRange).Value.TextValue
                Dim BSBAddress = CType(BSBSheet.Rows(i)(FieldAddress), DevExpress.Spreadsheet.CellRange).Value.TextValue
                Dim BSBSuburb = CType(BSBSheet.Rows(i)(FieldSuburb), DevExpress.Spreadsheet.CellRange).Value.TextValue
                Dim BSBPostCode = CType(BSBSheet.Rows(i)(FieldPostCode), DevExpress.Spreadsheet.CellRange).Value.ToString
                Dim NewBSB = New Data.Objects.BankBSB(dataSession)

                Dim Found = False
                ' Keys are tried in descending string order, so a longer prefix is tested before a
                ' shorter one it begins with. With prefixes "7" and "73", BSB "732001" matches
                ' "73" first.
                For Each Suburb As String In AbbreviationHash.Keys.OrderByDescending(Function(p) p).ToList
                    Dim ThisBSBCode = Suburb
                    If ThisBSBCode.Length = 1 Then ThisBSBCode = "0" & Suburb
                    If BSB.StartsWith(ThisBSBCode) Then
                        NewBSB.BankName = AbbreviationHash(Suburb)
                        Found = True
                        Exit For
                    End If
                Next
                ' When no prefix matches, the branch name is used as the bank name.
                If Not Found Then
                    NewBSB.BankName = BSBBranchName
                End If
                NewBSB.Branch = BSBBranchName
                NewBSB.BSB = BSB
                NewBSB.BankCode = BSBBankName
                NewBSB.Suburb = BSBSuburb
                NewBSB.PostCode = BSBPostCode
                NewBSB.Address = BSBAddress
                ' Commits every 50 rows to keep the pending change set small; because i starts at
                ' 0, the first commit happens after the first row.
                If i Mod 50 = 0 Then dataSession.CommitChanges()
            Next
            ' The final commit saves the last partial batch; DropChanges afterwards has nothing
            ' left to discard unless that commit failed to save everything.
            dataSession.CommitChanges()
            dataSession.DropChanges()
        End Using
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        'this is used to resend note that did not get sent in BMS
        Using dataSession = Data.DataModule.CreateSession
            Dim notes = New XPCollection(Of Data.Objects.Note)(dataSession, (Data.Objects.Note.Fields.CreatedOn > (New DateTime(2019, 10, 23)).ToOperandValue) And (Data.Objects.Note.Fields.CreatedOn < (New DateTime(2019, 10, 25)).ToOperandValue) And (Data.Objects.Note.Fields.Category = Data.Objects.Note.NoteCategoryEnum.ToDo.ToOperandValue))
            For Each note As Data.Objects.Note In notes
                ' Notes without a parent note or with a blank recipient list are skipped, since
                ' the notification is sent from the parent.
                If note.ParentNote Is Nothing Then Continue For
                If String.IsNullOrEmpty(note.SentTo?.Trim) Then Continue For
                Try

                    Dim ThisParentNote = note.ParentNote
                    ' Recipients are separated by semicolons. An entry of the form "Name
                    ' <address>" gives a display name and an address with the closing bracket
                    ' removed; anything else is passed as one value.
                    Dim ThisSendTo = note.SentTo.Split(";".ToCharArray)
                    Dim SendToList As New List(Of Communication.EmailAddress)
                    For Each sendto In ThisSendTo
                        Dim toSplit = sendto.Split("<")
                        If toSplit.Length = 2 Then
                            SendToList.Add(New Communication.EmailAddress(toSplit(0).Trim, toSplit(1).Replace(">", "").Trim))
                        Else
                            SendToList.Add(New Communication.EmailAddress(toSplit(0).Trim))
                        End If
                    Next
                    ' The note text is prefixed with a marker before sending, so a resent note can
                    ' be recognised in the record.
                    note.Notes = "resent2 25-10-2019: " & note.Notes
                    ThisParentNote.SendNotification(SendToList, "Due to a fault identified, ENS's did not send between the 23rd and 25th of October, this is a recovered ENS sent by the BMS Server, you may have already received or actioned this note. Please see the BMS record for more details.", "", False, False, Nothing)
                    ' Committing after each send saves the marker only for notes whose
                    ' notification call returned without error.
                    dataSession.CommitChanges()
                Catch ex As Exception
                    ' On any exception this note's pending changes, including the marker, are
                    ' discarded and the loop moves on to the next note.
                    dataSession.DropChanges()
                End Try
            Next

        End Using

    End Sub

    Private Sub btnImportGPSiLeads_Click(sender As Object, e As EventArgs) Handles btnImportGPSiLeads.Click
        ' Zero-based columns of the paid-leads sheet; column 7 carries the product size used
        ' below, not a phone number.
        Dim FieldDisplayName = 0
        Dim FieldContact1FullName = 1
        Dim FieldSuburb = 2
        Dim FieldState = 3
        Dim FieldPostCode = 4
        Dim FieldContact1AltPhone = 5
        Dim FieldContact1Email = 6
        Dim FieldPhone = 7
        Dim FieldTimeStamp = 8
        Dim FieldTempGUID = 9

        Using open As New OpenFileDialog
            open.Filter = "Excel Sheet|*.xlsx"
            open.Title = "Select import sheet"

            ' Cancelling the dialog exits before any workbook is loaded.
            If open.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim Path = open.FileName
            Dim wb As New Workbook()

            wb.LoadDocument(Path, DevExpress.Spreadsheet.DocumentFormat.Xlsm)
            ' The workbook must contain a sheet with exactly this name.
            Dim sheet As Worksheet = wb.Sheets("GPSI Paid Leads")
            Dim usedRange As CellRange = sheet.GetUsedRange()
            Dim CurrentRecord As Data.Objects.Entity
            Dim ThisInterestLevelNone = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(3)
            Dim ThisInterestLevelCool = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(4)
            Dim ThisInterestLevelWarm = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(5)
            Dim ThisInterestLevelHot = Session.GetObjectByKey(Of Data.Objects.InterestLevel)(6)
            ' Lead source, interest levels and the three product groups are fetched once by fixed
            ' keys and shared by every row.
            Dim ThisLeadSource = Session.GetObjectByKey(Of Data.Objects.LeadSource)(21)

            Dim ThisProductGroup5 = Session.GetObjectByKey(Of Data.Objects.ProductGroup)(159)
            Dim ThisProductGroup20 = Session.GetObjectByKey(Of Data.Objects.ProductGroup)(160)
            Dim ThisProductGroup50 = Session.GetObjectByKey(Of Data.Objects.ProductGroup)(161)
            For i As Integer = 0 To usedRange.RowCount - 1
                ' Numeric cells are turned into text through NumericValue, so a stored 5 reads as
                ' "5" and can match the Select Case below.
                Dim Field = Function(column As Integer) As String
                                If sheet(i, column).Value.IsNumeric Then
                                    Return sheet(i, column).Value.NumericValue.ToString
                                End If
                                Return sheet(i, column).Value.TextValue

                            End Function

                ' Row 0 is the header row and is skipped.
                If i = 0 Then Continue For
                ' As in the other lead import, the GUID column decides whether an existing entity
                ' is updated or a new one is created; each run still adds a new interest level and
                ' note.
                CurrentRecord = Session.FindObject(Of Data.Objects.Entity)(Data.Objects.Entity.Fields.GUID = Guid.Parse(sheet(i, FieldTempGUID).Value.TextValue).ToOperandValue)

                If CurrentRecord Is Nothing Then
                    CurrentRecord = New Data.Objects.Entity(Session)
                    CurrentRecord.GUID = Guid.Parse(sheet(i, FieldTempGUID).Value.TextValue)
                End If

                ' The display-name column fills both the trading name and the display name.
                CurrentRecord.TradingName = Field(FieldDisplayName)
                CurrentRecord.DisplayName = Field(FieldDisplayName)
                CurrentRecord.Contact1FullName = Field(FieldContact1FullName)
                CurrentRecord.Contact1AltPhone = Field(FieldContact1AltPhone)
                CurrentRecord.Contact1Email = Field(FieldContact1Email)
                CurrentRecord.Suburb = Field(FieldSuburb)
                CurrentRecord.State = Field(FieldState)
                CurrentRecord.PostCode = Field(FieldPostCode)

                Dim InterestLevel As New Data.Objects.EntityInterestLevel(Session)
                ' The value "5", "20" or "50" picks the matching product group; any other value
                ' leaves ProductGroup unassigned.
                Select Case Field(FieldPhone)
                    Case "5"
                        InterestLevel.ProductGroup = ThisProductGroup5
                    Case "20"
                        InterestLevel.ProductGroup = ThisProductGroup20
                    Case "50"
                        InterestLevel.ProductGroup = ThisProductGroup50
                End Select

                InterestLevel.LeadSource = ThisLeadSource
                ' Every row gets the same cool interest level and a fixed follow-up date, whatever
                ' the sheet says.
                InterestLevel.InterestLevel = ThisInterestLevelCool
                InterestLevel.FollowUpOn = New DateTime(2019, 7, 1)
                InterestLevel.Comment = "Imported from GPSi lead sheet"
                CurrentRecord.InterestLevels.Add(InterestLevel)
                Dim newline = Environment.NewLine
                Dim note As New Data.Objects.Note(Session)
                note.Notes = "imported from GPSi leads"

                CurrentRecord.Notes.Add(note)
                ' Committing per row keeps rows already processed if a later GUID fails to parse.
                Session.CommitChanges()
            Next
        End Using
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' The job runs only when the current user's username begins with "demo"; otherwise it
        ' shows a message and exits before touching any user.
        If Not Belnorex.Security.SecuritySystem.GetInfo(DirectCast(Belnorex.Communication.CurrentBmsClient, Belnorex.Communication.Services.IUserState).CurrentUserID, False).username.StartsWith("demo") Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Cannot run on non demo data")
            Exit Sub
        End If

        Dim password = "CHANGE_ME"
        password = XtraInputBoxHelper.ShowText("New Password", "Enter new password", password)
        ' A cancelled input box returns Nothing and ends the job; an empty string is not treated
        ' as cancel.
        If password Is Nothing Then Exit Sub
        Using dataSession = Data.DataModule.CreateSession
            ' Every user loaded in this session gets the same password.
            Dim users = New XPCollection(Of Data.Objects.User)(dataSession)
            Dim i = 0
            For Each user In users
                user.Password = password
                i += 1
                ' Every 50 users the UI message queue is pumped and the batch is committed, so the
                ' form stays responsive and earlier batches are saved if a later one fails.
                If i Mod 50 = 0 Then
                    Application.DoEvents()
                    dataSession.CommitChanges()
                End If
            Next

            ' Saves the last batch of fewer than 50 users.
            dataSession.CommitChanges()
        End Using

    End Sub


End Class

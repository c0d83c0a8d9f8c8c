' Edits a single Part record on top of the base detail form, which supplies the record as
' DetailItem, the XPO Session and the Bind and LockControl helpers. BindControls ties each editor
' to a Part field. The ItemChanged handler then connects the barcode and category lists to the
' current part's collections. New barcodes go through a two-state button on txtBarcode. The part
' that supersedes this one is found by its exact code when text is typed, and otherwise through
' frmSelectPart.Search.
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.Resources
Imports Belnorex.xUtils

Public Class frmPart
    Inherits Belnorex.xUi.BaseDetailForm

    Sub New(ID As Object, Optional OpenActions As Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        InitializeComponent()
    End Sub

    Public ReadOnly Property Part As Part
        Get
            ' Returns the base form's current record as a Part; DetailItemType below gives the
            ' base that type.
            Return DetailItem
        End Get
    End Property

    Public Overrides Function DetailItemType() As Type
        Return GetType(Part)
    End Function

    Protected Overrides Function GetTitle() As String
        ' A new record has no code yet, so its title stays empty until it is saved.
        If Not DetailItem.IsNew
            Return Part.Code
        End If
        Return ""
    End Function

    Protected Overrides Sub SetupLookups()
        SetupLookupEditAsync(Of Supplier)(luSupplier, Nothing, False, True, False)
    End Sub

    Protected Overrides Sub BindControls()
        ' Only Code gets the extra Not IsNew flag, which ties its editing to whether the part has
        ' been saved, alongside the LockControl calls below.
        Bind(txtCode, Part.Fields.Code, BindType.TwoWay, , Not Part?.IsNew)
        Bind(txtDescription, Part.Fields.Description)
        Bind(chkTax, Part.Fields.IsTaxable)
        Bind(txtUnitCost, Part.Fields.UnitCostPrice)
        Bind(txtUnitSell, Part.Fields.UnitSellPrice)
        Bind(txtUnitRRP, Part.Fields.UnitRecommendedRetailPrice)
        Bind(chkMobilePhone, Part.Fields.IsMobilePhone)
        Bind(chkMobilePrepaid, Part.Fields.IsMobilePrepaid)
        Bind(chkObsolete, Part.Fields.Obsolete)
        Bind(txtObsoleteComment, Part.Fields.ObsoleteComment)
        Bind(txtSupercededBy, Part.Fields.SupercededByCode)
        Bind(lblSupercededByDescription, Part.Fields.SupercededByDescription)
        Bind(lblObsoleteBy, Part.Fields.ObsoleteByName)
        Bind(lblObsoleteOn, Part.Fields.ObsoleteOn)
        Bind(txtComment, Part.Fields.ImportantNotes)
        Bind(chkMajorHardware, Part.Fields.MajorEquipment)
        ' The lookup's supplier list comes from SetupLookups above.
        Bind(luSupplier, Part.Fields.Supplier, True)
    End Sub

    Private Sub frmPart_ItemChanged() Handles MyBase.ItemChanged
        If Part IsNot Nothing
            ' Barcodes are sorted ascending before binding; ValueMember "This" makes each list
            ' item's value the PartBarcode object itself.
            Part.Barcodes.Sorting.Add(New SortProperty(PartBarcode.Fields.Barcode, DevExpress.Xpo.DB.SortingDirection.Ascending))
            lstBarcode.DataSource = Part.Barcodes
            lstBarcode.DisplayMember = PartBarcode.Fields.Barcode.PropertyName 
            lstBarcode.ValueMember = "This"

            ' The base list holds every PartCategory in the Session and the selected list holds
            ' the part's own categories, both sorted by Title so they line up.
            lstCategory.BaseCollection = Session.GetCollection(Of PartCategory)()
            CType(lstCategory.BaseCollection, XPCollection(Of PartCategory)).Sorting.Add(New SortProperty(PartCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
            Part.Categories.Sorting.Add(New SortProperty(PartCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
            lstCategory.SelectedCollection = Part.Categories

            ' Only a saved part makes this LockControl call on txtCode; a new part leaves the
            ' field as bound.
            If Not Part.IsNew
                LockControl(txtCode,False)
            End If

            Exit Sub
        End If
        
        ' With no part loaded, both category collections are cleared so no categories from the
        ' previous record remain.
        lstCategory.BaseCollection = Nothing
        lstCategory.SelectedCollection = Nothing
    End Sub

    ''' <summary>
    ''' Button 0 toggles between Plus, which starts entry, and OK, which commits; any other button
    ''' cancels. For example, clicking Plus shows "Add" and the cancel button, then typing 123 and
    ''' clicking OK adds barcode 123 and resets the editor.
    ''' </summary>
    Private Sub txtBarcode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBarcode.ButtonClick
        If e.Button.Index = 0
            If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus
                e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.OK
                e.Button.Caption = "Add"
                txtBarcode.Properties.ReadOnly = False
                txtBarcode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
                txtBarcode.Properties.Buttons(1).Visible = True
                txtBarcode.Focus()
            ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.OK
                e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus
                e.Button.Caption = "Click to add new barcode"
                txtBarcode.Properties.ReadOnly = True
                txtBarcode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                txtBarcode.Properties.Buttons(1).Visible = False
                ' Empty text adds nothing, and the text is not compared with existing barcodes, so
                ' a repeated value adds a second entry.
                If Not String.IsNullOrEmpty(CStr(txtBarcode.EditValue)) Then Part.Barcodes.Add(New PartBarcode(Session) With{.Barcode = CStr(txtBarcode.EditValue)})
                txtBarcode.EditValue = ""
            End If
        Else
            ' The cancel button, visible only while editing, discards the text and restores the
            ' same read-only Plus state as after a commit.
            txtBarcode.EditValue = ""
            txtBarcode.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus
            txtBarcode.Properties.Buttons(0).Caption = "Click to add new barcode"
            txtBarcode.Properties.ReadOnly = True
            txtBarcode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            txtBarcode.Properties.Buttons(1).Visible = False
        End If
    End Sub

    Private Sub lstCategory_Load(sender As Object, e As EventArgs) Handles lstCategory.Load
    End Sub

    Private Sub frmPart_ItemSaved() Handles MyBase.ItemSaved
        ' After a save the part is no longer new, so txtCode gets the same LockControl call as
        ' when an existing part is loaded.
        If Not Part.IsNew
            LockControl(txtCode, False)
        End If
    End Sub

    Private Sub chkObsolete_CheckedChanged(sender As Object, e As EventArgs) Handles chkObsolete.CheckedChanged

        ' The obsolete details group shows only while the box is checked.
        If chkObsolete.Checked
            lcgObsolete.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            lcgObsolete.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If    
    End Sub

    Private Sub txtSupercededBy_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSupercededBy.ButtonClick
        SelectSupercededBy()
    End Sub

    ''' <summary>
    ''' A non-empty CodeSearch is first matched exactly against Code in the Session. With no match
    ''' or no text, frmSelectPart.Search is called. SupercededBy changes only if tmpFac is
    ''' non-Nothing afterwards, otherwise the current value stays.
    ''' </summary>
    Private Sub SelectSupercededBy(Optional CodeSearch As String = "")
        Dim tmpFac As Part = Nothing
        If Not String.IsNullOrEmpty(CodeSearch) Then tmpFac = Session.FindObject(Of Part)(New DevExpress.Data.Filtering.BinaryOperator(Part.Fields.Code.PropertyName, CodeSearch))

        If tmpFac is nothing 
            frmSelectPart.Search(Session,tmpFac, CodeSearch,true)
        End If
        If tmpFac IsNot Nothing Then Part.SupercededBy = tmpFac
    End Sub

    Private Sub txtSupercededBy_CustomDisplayText(sender As Object, e As DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs) Handles txtSupercededBy.CustomDisplayText
    End Sub

    Private Sub txtSupercededBy_ParseEditValue(sender As Object, e As DevExpress.XtraEditors.Controls.ConvertEditValueEventArgs) Handles txtSupercededBy.ParseEditValue

    End Sub

    Private Sub txtSupercededBy_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSupercededBy.Validating
        ' Typed text is resolved when focus leaves, and e.Cancel is always False, so focus moves
        ' on even when no part was found.
        If Not String.IsNullOrEmpty(txtSupercededBy.Text) Then SelectSupercededBy(txtSupercededBy.Text)

        e.Cancel = False
    End Sub
End Class

' Provides an admin form for editing mobile contract categories, built on an inherited
' record-editing base. SelectedCategory gives a typed view of the inherited SelectedRecord.
' BindControls ties the form's editors to that record's fields, and the Load handler configures
' the category list and passes the form's controls to inherited properties.
Imports DevExpress.XtraLayout
Imports Belnorex.Data.Objects

Public Class AdminMobileCategory

    Public Property SelectedCategory() As MobileContractCategory
        Get
            ' CType returns Nothing when no record is selected, and throws if SelectedRecord holds
            ' a different type.
            Return CType(Me.SelectedRecord, MobileContractCategory)
        End Get
        Set(ByVal value As MobileContractCategory)
            Me.SelectedRecord = value
        End Set
    End Property


#Region "Bind Controls"
    Protected Overrides Sub BindControls()
        MyBase.BindControls()

        ' The title text box and the six checkboxes below are each bound to the matching field of
        ' the current category.
        Bind(Me.txtTitle, Me.SelectedCategory, MobileContractCategory.Fields.Title, xUtils.BindType.[Default], "")
        Bind(Me.chkInactive, Me.SelectedCategory, MobileContractCategory.Fields.Inactive, xUtils.BindType.[Default], "")
        Bind(Me.chkMRO, Me.SelectedCategory, MobileContractCategory.Fields.IsMROAvailable, xUtils.BindType.[Default], "")
        Bind(Me.chkPhone, Me.SelectedCategory, MobileContractCategory.Fields.IsPhoneAvailable, xUtils.BindType.[Default], "")
        Bind(Me.chkPhonePlan, Me.SelectedCategory, MobileContractCategory.Fields.IsPhonePlan, xUtils.BindType.[Default], "")
        Bind(Me.chkPlan, Me.SelectedCategory, MobileContractCategory.Fields.IsPlanAvailable, xUtils.BindType.[Default], "")
        Bind(Me.chkSimcard, Me.SelectedCategory, MobileContractCategory.Fields.IsSimCardAvailable, xUtils.BindType.[Default], "")

    End Sub
#End Region

    Protected Overrides Sub ReloadRecords()
        MyBase.ReloadRecords()

    End Sub

#Region "Page Events"
    Private Sub AdminMobileCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Field descriptors supply the property names, so the list shows each Title and uses its
        ' ID as the value.
        Me.lstCategory.DisplayMember = MobileContractCategory.Fields.Title.PropertyName
        Me.lstCategory.ValueMember = MobileContractCategory.Fields.ID.PropertyName

        ListType = GetType(MobileContractCategory)
        RecordListControl = Me.lstCategory
        ShowInactiveCheckControl = Me.chkShowInactive
        SaveLayoutItem = Me.lciSave
        CancelLayoutItem = Me.lciCancel
        DetailGroupLayoutItem = Me.lcgDetail
        AddButtonControl = Me.btnAdd
    End Sub
#End Region

End Class

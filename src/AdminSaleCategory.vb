' Admin detail form for sale category records, built on AdminDetailBase. The constructor sets
' ListType to SaleCategory. At run time, Load assigns the category list, the save, cancel and
' save-close layout items, the detail group and the add button to the form's own properties.
' BindControls runs after the base binding and, when a record is selected, ties the text boxes,
' check boxes and engagement-type picker to that record. The selected record lives in the base
' SelectedRecord, and SelectedSaleCategory reads it as a SaleCategory.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports Belnorex.Enum
Imports Belnorex.Utils
Imports System.Windows.Forms
Imports Belnorex.Helpers
Imports Belnorex.Communication
Imports Belnorex.Data.Objects

Public Class AdminSaleCategory
    Inherits AdminDetailBase

    ''' <summary>
    ''' Typed view over SelectedRecord; DirectCast passes Nothing through but throws if the stored
    ''' record is some other type.
    ''' </summary>
    Private Property SelectedSaleCategory As SaleCategory
        Get
            Return DirectCast(Me.SelectedRecord, SaleCategory)
        End Get
        Set(ByVal value As SaleCategory)
            SelectedRecord = value
        End Set
    End Property

    ''' <summary>
    ''' The base binding always runs first; this form's own controls are bound only when a category
    ''' is selected.
    ''' </summary>
    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        If SelectedSaleCategory IsNot Nothing Then
            Bind(txtTitle, SelectedSaleCategory, SaleCategory.Fields.Title, xUtils.BindType.Default, "")
            Bind(txtDescription, SelectedSaleCategory, SaleCategory.Fields.Description, xUtils.BindType.Default, "")

            ' Each flag field is bound to its own check box, all with the default bind type and an
            ' empty final argument.
            Bind(chkInactive, SelectedSaleCategory, SaleCategory.Fields.Inactive, xUtils.BindType.Default, "")
            Bind(chkTBS, SelectedSaleCategory, SaleCategory.Fields.IsTBS, xUtils.BindType.Default, "")
            Bind(chkCommission, SelectedSaleCategory, SaleCategory.Fields.IsCommissionSale, xUtils.BindType.Default, "")
            Bind(chkContract, SelectedSaleCategory, SaleCategory.Fields.HasContract, xUtils.BindType.Default, "")
            Bind(chkInstall, SelectedSaleCategory, SaleCategory.Fields.HasInstall, xUtils.BindType.Default, "")
            Bind(chkInterest, SelectedSaleCategory, SaleCategory.Fields.HasInterestAsset, xUtils.BindType.Default, "")
            Bind(chkMaterials, SelectedSaleCategory, SaleCategory.Fields.HasMaterials, xUtils.BindType.Default, "")
            Bind(chkMobile, SelectedSaleCategory, SaleCategory.Fields.HasMobile, xUtils.BindType.Default, "")
            Bind(chkServiceContract, SelectedSaleCategory, SaleCategory.Fields.HasServiceContract, xUtils.BindType.Default, "")

            ' Every SaleEngagementType in the session is offered as a choice, and the category's
            ' own SaleEngagementTypes collection marks which are chosen.
            lstSaleEngagementType.BaseCollection = Me.Session.GetCollection(Of SaleEngagementType)(Nothing, False, Nothing, False, False)
            ' The picker's chosen items come straight from the selected category's collection, so
            ' picks made here act on that record's SaleEngagementTypes.
            lstSaleEngagementType.SelectedCollection = SelectedSaleCategory.SaleEngagementTypes
        End If
    End Sub

    Private Sub AdminSaleCategory_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skipped in the designer, so this wiring only happens when the form runs.
        If Not Me.DesignMode Then
            ' The list shows each category's Title and uses its ID as the item value, with both
            ' taken from the field definitions' property names.
            lstCategory.DisplayMember = SaleCategory.Fields.Title.PropertyName
            lstCategory.ValueMember = SaleCategory.Fields.ID.PropertyName
            Me.RecordListControl = lstCategory
            Me.SaveLayoutItem = lciSave
            Me.CancelLayoutItem = lciCancel
            Me.SaveCloseLayoutItem = lciSaveClose
            Me.DetailGroupLayoutItem = lcgDetail
            Me.AddButtonControl = btnAdd
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ListType = GetType(SaleCategory)
    End Sub

    ''' <summary>
    ''' Backing field for AdditionalCriteria; the property stores and returns it unchanged.
    ''' </summary>
    Private _additionalCriteria As CriteriaOperator
    Public Property AdditionalCriteria() As CriteriaOperator
        Get
            Return _additionalCriteria
        End Get
        Set(ByVal value As CriteriaOperator)
            _additionalCriteria = value
        End Set
    End Property

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub

    Private Sub lstCategory_MouseClick(sender As Object, e As MouseEventArgs) Handles lstCategory.MouseClick

    End Sub

    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCategory.SelectedIndexChanged

    End Sub
End Class

' Admin form for editing sale engagement type records. On load outside design mode, it hands its
' list box, layout items and add button to inherited members and sets the list type, so inherited
' code can drive record selection and editing. When controls are bound, six editors are linked to
' fields of the selected record. The category picker gets every SaleCategory, sorted by title, as
' its choices, with the record's own categories as its selection.
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB
Imports DevExpress.Data.Filtering

Public Class AdminSaleEngagementType
    Private _additionalCriteria As CriteriaOperator
    ''' <summary>
    ''' Reads and writes the inherited SelectedRecord as a SaleEngagementType, so it relies on the
    ''' stored record being of that type.
    ''' </summary>
    Private Property SelectedSaleEnagementType As SaleEngagementType
        Get
            Return Me.SelectedRecord
        End Get

        Set(ByVal Value As SaleEngagementType)
            Me.SelectedRecord = value
        End Set
    End Property

    Protected Overrides Sub BindControls()
        MyBase.BindControls()

        ' With no record selected, the base binding still runs but the editors and category picker
        ' here are left unbound.
        If Not Me.SelectedSaleEnagementType Is Nothing Then
            'bind controls to data source
            Bind(Me.txtTitle, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.Title, xUtils.BindType.Default, "")
            Bind(Me.txtDescription, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.Description, xUtils.BindType.Default, "")
            Bind(Me.chkInactive, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.Inactive, xUtils.BindType.Default, "")
            Bind(Me.chkTelstra, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.IsTelstra, xUtils.BindType.Default, "")
            Bind(Me.chkP2P, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.IsP2P, xUtils.BindType.Default, "")
            Bind(Me.chkDefault, Me.SelectedSaleEnagementType, SaleEngagementType.Fields.IsDefault, xUtils.BindType.Default, "")
            ' Choices are fetched from Session again on each bind, with no filter (Nothing
            ' criteria), sorted ascending by Title.
            lstSaleCategory.BaseCollection = Session.GetCollection(Of SaleCategory)(Nothing, False, New SortProperty() {New SortProperty(SaleCategory.Fields.Title, SortingDirection.Ascending)}, False, False)
            ' The record's own SaleCategories collection becomes the picker's selection.
            lstSaleCategory.SelectedCollection = Me.SelectedSaleEnagementType.SaleCategories
        End If


    End Sub


    Private Sub AdminSaleEngagementType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipped at design time, so the designer does not run this setup.
        If Not DesignMode Then
            'set display and value member of list box
            lstSaleEngagement.DisplayMember = SaleEngagementType.Fields.Title.PropertyName
            lstSaleEngagement.ValueMember = SaleEngagementType.Fields.ID.PropertyName


            'set control and type properties
            Me.ListType = GetType(SaleEngagementType)
            Me.RecordListControl = Me.lstSaleEngagement
            Me.SaveLayoutItem = Me.lciSave
            Me.CancelLayoutItem = Me.lciCancel
            Me.SaveCloseLayoutItem = Me.lciSaveClose
            Me.DetailGroupLayoutItem = Me.lcgDetail
            Me.AddButtonControl = Me.btnAdd


        End If
    End Sub

    Public Property AdditionalCriteria As CriteriaOperator
        Get
            Return Me._additionalCriteria
        End Get
        Set(ByVal value As CriteriaOperator)
            _additionalCriteria = Value
        End Set
    End Property


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

    End Sub


  
    Private Sub lstCategory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSaleEngagement.MouseClick

    End Sub

    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSaleEngagement.SelectedIndexChanged

    End Sub
End Class

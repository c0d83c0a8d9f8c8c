' Lists part records in a grid monitor and lets the user filter them by code, description or both.
' GetCriteria turns the code box, the match-mode checkbox and the option group into a filter.
' SetupDefaultView binds each grid column to a part field. Pressing Enter in the code box or
' toggling the obsolete checkbox calls LoadData to refresh the list.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports belnoRexExtensionModule = Belnorex.Extensions.ExtensionModule
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils

Public Class frmInventoryMonitor
    Inherits BaseMonitor

    Public Overrides Function MonitorType() As Type
        Return GetType(Data.Objects.Part)
    End Function

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.AddToolbarButton(btnNewPart)
        btnNewPart.Show("New Part", Resources.Images.MaterialAdd16)
        btnNewPart.PaintStyle = BarItemPaintStyle.CaptionGlyph
        AddHandler btnNewPart.ItemClick, AddressOf btnNewPart_ItemClick
    End Sub

    Private btnNewPart As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' Opens an empty Part detail form through the shared default form handler.
    ''' </summary>
    Private Sub btnNewPart_ItemClick(sender As Object, e As ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenDetailForm(Of Part)()
    End Sub

    ''' <summary>
    ''' Returns Nothing when the code box is empty, so no text filter is applied. Otherwise it joins
    ''' one or two conditions with Or. Example: with text "AB", the contains box unchecked and
    ''' option 2, the result is Description StartsWith "AB".
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim cri As CriteriaOperator = Nothing
        If Not String.IsNullOrEmpty(CStr(txtCode.EditValue)) Then
            Dim edValue As String = ""
            ' Contains is the default match. Leaving the checkbox unchecked switches to a prefix
            ' match.
            Dim matchType As FunctionOperatorType = FunctionOperatorType.Contains
            If chkContains.Checked Then
                edValue = CStr(txtCode.EditValue)
            Else
                edValue = CStr(txtCode.EditValue)
                matchType = FunctionOperatorType.StartsWith
            End If
            'get code
            If optType.EditValue = 0 Or optType.EditValue = 1 Then
                ' Conditions are joined with Or, so option 0 matches a part whose code or
                ' description matches the text, not one needing both.
                cri = cri.AddWith(New FunctionOperator(matchType, Data.Objects.Part.Fields.Code, New OperandValue(edValue)), GroupOperatorType.Or)
            End If
            ' An option value other than 0, 1 or 2 adds no condition, so cri stays Nothing.
            If optType.EditValue = 0 Or optType.EditValue = 2 Then
                cri = cri.AddWith(New FunctionOperator(matchType, Data.Objects.Part.Fields.Description, New OperandValue(edValue)), GroupOperatorType.Or)
            End If


        End If


        Return cri
    End Function

    Protected Overrides Sub SetupDefaultView()
        colID.Bind(Data.Objects.Part.Fields.ID)
        colCode.Bind(Data.Objects.Part.Fields.Code)
        colDescription.Bind(Data.Objects.Part.Fields.Description)
        ' Nested paths such as CreatedBy.Fullname show a field of the related record rather than
        ' its key.
        colCreatedBy.Bind(Data.Objects.Part.Fields.CreatedBy.Fullname)
        colUnitCost.Bind(Data.Objects.Part.Fields.UnitCostPrice)
        colSupplier.Bind(Data.Objects.Part.Fields.Supplier.Company)

        colUnitRRP.Bind(Data.Objects.Part.Fields.UnitRecommendedRetailPrice)
        colUnitSell.Bind(Data.Objects.Part.Fields.UnitSellPrice)
        colCreatedOn.Bind(Data.Objects.Part.Fields.CreatedOn)
        colIsMobile.Bind(Data.Objects.Part.Fields.IsMobilePhone)
        colLastModifiedBy.Bind(Data.Objects.Part.Fields.LastModifiedBy.Fullname)
        colLastModifiedOn.Bind(Data.Objects.Part.Fields.LastModifiedOn)
        colObsolete.Bind(Data.Objects.Part.Fields.Obsolete)
        colSupercededBy.Bind(Data.Objects.Part.Fields.SupercededBy.Code)

    End Sub

    Private Sub chkObsolete_CheckedChanged(sender As Object, e As EventArgs) Handles chkObsolete.CheckedChanged
        IncludeInactiveRecords = CBool(chkObsolete.EditValue)
        ' The Obsolete column is made visible when inactive records are included. It is not hidden
        ' again when the box is cleared.
        If IncludeInactiveRecords Then
            colObsolete.Visible = True
        End If
        LoadData()
    End Sub

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        ' Keys.Return and Keys.Enter have the same value, so either test catches the Enter key.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Enter Then
            LoadData()
        End If
    End Sub
End Class

' Saves and restores the sale monitor's grid settings along with the layouts of a pivot grid and a
' chart, which are held as strings so they serialise with the filter members. Before XML
' serialisation, a base class event makes both Update methods copy the live layouts into those
' strings. Assigning PivotGridViewInfo or ChartViewInfo pushes the text back into its control when
' the constructor received that control. If a control is Nothing, every save and restore step for
' it is skipped.
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports Belnorex.Extensions

Namespace xUi.ViewInfo
    <System.Runtime.Serialization.DataContract()>
    Public Class SaleMonitorViewInfo
        Inherits GridViewCustomisationInfo

        ''' <summary>
        ''' Backing text for ChartViewInfo, filled by UpdateChartViewInfo or by the property setter.
        ''' </summary>
        Private fChartViewInfo As String
        Private fPivotGrid As PivotGridControl
        Private fChart As ChartControl

        Public Sub New(ByVal Grid As DevExpress.XtraGrid.Views.Base.BaseView, ByVal PivotGrid As PivotGridControl, ByVal Chart As ChartControl)
            MyBase.New(Grid)
            Me.fPivotGrid = PivotGrid
            Me.fChart = Chart
        End Sub

        <System.Runtime.Serialization.DataMember()> Public Property DateFilterType As String
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterBy As String

        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterSelectedIds As Integer()

        <System.Runtime.Serialization.DataMember()> Public Property TypeFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property TypeFilterSelectedIds As Integer()

        <System.Runtime.Serialization.DataMember()> Public Property DealerFilterSelectedIds As Integer()
        <System.Runtime.Serialization.DataMember()> Public Property UserFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property UserFilterSelectedIds As Integer()

        <System.Runtime.Serialization.DataMember()> Public Property ClientFilter As String
        <System.Runtime.Serialization.DataMember()> Public Property ShowSecondaryRepSale As Boolean = True

        <System.Runtime.Serialization.DataMember()> Public Property DetailFilter As String

        Private fPivotGridViewInfo As String
        <System.Runtime.Serialization.DataMember()> Public Property PivotGridViewInfo() As String
            Get
                Return Me.fPivotGridViewInfo
            End Get
            Set(ByVal value As String)
                Me.fPivotGridViewInfo = value
                ' Restores at once, so assigning saved text also lays out the pivot grid; a
                ' Nothing value is stored without touching the grid.
                If Me.fPivotGrid IsNot Nothing AndAlso value IsNot Nothing Then RestorePivotGridViewInfo()
            End Set
        End Property

        ''' <summary>
        ''' Captures the pivot grid's current layout through a memory stream and keeps it as text
        ''' via the AsString extension; with no pivot grid, the previous text is left as it was.
        ''' </summary>
        Public Sub UpdatePivotGridViewInfo()
            If Me.fPivotGrid IsNot Nothing Then
                Using vStream As New IO.MemoryStream
                    Me.fPivotGrid.SaveLayoutToStream(vStream, GetPivotLayoutOptions(Me.fPivotGrid))
                    Me.fPivotGridViewInfo = vStream.AsString
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Shared so that save and restore build the same options. It copies the grid's own layout
        ''' options, then forces everything to be stored and stops a restore from adding fields that
        ''' exist only in the saved text or removing grid fields that the text lacks.
        ''' </summary>
        Public Shared Function GetPivotLayoutOptions(ByVal pivotgrid As PivotGridControl) As PivotGridOptionsLayout
            Dim vGridOProp As PivotGridOptionsLayout = New PivotGridOptionsLayout
            vGridOProp.Assign(pivotgrid.OptionsLayout)
            vGridOProp.Columns.AddNewColumns = False
            vGridOProp.Columns.RemoveOldColumns = False
            vGridOProp.Columns.StoreAllOptions = True
            vGridOProp.StoreAppearance = True
            vGridOProp.StoreVisualOptions = True
            vGridOProp.StoreAllOptions = True
            vGridOProp.StoreFormatRules = True

            Return vGridOProp
        End Function

        Public Sub RestorePivotGridViewInfo()
            If Me.fPivotGrid IsNot Nothing Then
                Using vStream = Me.PivotGridViewInfo.AsStream
                    Me.fPivotGrid.RestoreLayoutFromStream(vStream, GetPivotLayoutOptions(Me.fPivotGrid))
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Both captures must run before the XML is written, or the output would hold the layouts
        ''' from the last capture or load instead of the live ones.
        ''' </summary>
        Private Sub GridViewCustomisationInfo_BeforeXmlSerilisation(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.BeforeXmlSerilisation
            UpdatePivotGridViewInfo()
            UpdateChartViewInfo()
        End Sub

        Public Sub UpdateChartViewInfo()
            If Me.fChart IsNot Nothing Then
                Using vStream As New IO.MemoryStream
                    Me.fChart.SaveToStream(vStream)
                    Me.fChartViewInfo = vStream.AsString
                End Using
            End If
        End Sub

        Public Sub RestoreChartViewInfo()
            If Me.fChart IsNot Nothing Then
                ' Reached from the setter only with a non-Nothing value; a direct call expects
                ' ChartViewInfo to already hold saved chart text.
                Using vStream = Me.ChartViewInfo.AsStream
                    Me.fChart.LoadFromStream(vStream)
                End Using
            End If
        End Sub

        <System.Runtime.Serialization.DataMember()> Public Property ChartViewInfo() As String
            Get
                Return Me.fChartViewInfo
            End Get
            Set(ByVal value As String)
                Me.fChartViewInfo = value
                If Me.fChart IsNot Nothing AndAlso value IsNot Nothing Then RestoreChartViewInfo()
            End Set
        End Property

    End Class

End Namespace

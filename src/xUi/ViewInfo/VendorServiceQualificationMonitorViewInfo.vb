' Extends the grid customisation record with a date filter and a sale status filter for the
' qualification monitor, both serialised as data contract members.
Namespace xUi.ViewInfo
    <System.Runtime.Serialization.DataContract()>
    Public Class VendorServiceQualificationMonitorViewInfo
        Inherits GridViewCustomisationInfo

        Public Sub New(grid As DevExpress.XtraGrid.Views.Base.BaseView)
            MyBase.New(grid)
        End Sub

        <System.Runtime.Serialization.DataMember()> Public Property DateFilter As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterType As String
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterBy As String
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterValue As String

        <System.Runtime.Serialization.DataMember()> Public Property SaleFilter As Boolean
        ''' <summary>
        ''' Holds the chosen status ids and stays Nothing until assigned; SaleFilter only records
        ''' whether this filter is switched on.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterIds As Integer()
    End Class
End Namespace

' Extends the grid customisation record with the commission monitor's filters in four groups:
' vendor commission, vendor service, date and sale. Each group opens with a Boolean switch
' followed by its criteria, and all of them are data contract members.
Namespace xUi.ViewInfo
    <System.Runtime.Serialization.DataContract()>
    Public Class VendorServiceCommissionMonitorViewInfo
        Inherits GridViewCustomisationInfo

        Public Sub New(grid As DevExpress.XtraGrid.Views.Base.BaseView)
            MyBase.New(grid)
        End Sub

        <System.Runtime.Serialization.DataMember()> Public Property VendorCommissionFilter As Boolean
        ''' <summary>
        ''' Nullable flags keep three states, True, False and Nothing, so a criterion can be left
        ''' unset as well as set explicitly.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property IsReceipted As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsProcessed As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsHeld As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsWithheld As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsReversed As Boolean?

        <System.Runtime.Serialization.DataMember()> Public Property VendorServiceFilter As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property IsSubmitted As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsReady As Boolean?
        <System.Runtime.Serialization.DataMember()> Public Property IsCompleted As Boolean?

        <System.Runtime.Serialization.DataMember()> Public Property DateFilter As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterType As String
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterBy As String
        ''' <summary>
        ''' Holds the chosen date value as text next to its type and by settings, so any parsing is
        ''' left to the code that reads it.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterValue As String

        <System.Runtime.Serialization.DataMember()> Public Property SaleFilter As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property SaleFilterStatusIds As Integer()
        <System.Runtime.Serialization.DataMember()> Public Property SaleFilterCategoryIds As Integer()
        ''' <summary>
        ''' Unlike the nullable flags above, SaleIsSold is a plain Boolean that is always True or
        ''' False and defaults to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property SaleIsSold As Boolean
    End Class
End Namespace

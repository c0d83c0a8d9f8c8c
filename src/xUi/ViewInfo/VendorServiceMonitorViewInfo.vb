' Holds a grid view's customisation state together with several groups of filter settings, marked
' as a data contract so DataContractSerializer can write and read the object. Each group pairs a
' Boolean switch with its own criteria.
Imports Belnorex.xNet.Interfaces
Imports DevExpress.XtraGrid.Views.Base
Imports System.Runtime.Serialization

Namespace xUi.ViewInfo


    <DataContract()> Public Class VendorServiceMonitorViewInfo
        Inherits GridViewCustomisationInfo

        ''' <summary>
        ''' The view is passed straight to the base class, which handles it.
        ''' </summary>
        Public Sub New(ByVal grid As BaseView)
            MyBase.New(grid)
        End Sub

#Region "Properties"

        <DataMember> Public Property VendorCommissionFilter As Boolean
        ''' <summary>
        ''' Nullable flags can also hold Nothing, a third state beside True and False, and that
        ''' state survives serialization.
        ''' </summary>
        <DataMember> Public Property IsReceipted As Boolean?
        <DataMember> Public Property IsProcessed As Boolean?
        <DataMember> Public Property IsHeld As Boolean?
        <DataMember> Public Property IsWithheld As Boolean?
        <DataMember> Public Property IsReversed As Boolean?

        <DataMember> Public Property VendorServiceFilter As Boolean
        <DataMember> Public Property IsSubmitted As Boolean?
        <DataMember> Public Property IsReady As Boolean?
        <DataMember> Public Property IsCompleted As Boolean?

        <DataMember> Public Property DateFilter As Boolean
        ''' <summary>
        ''' Date settings are stored as plain strings, so any conversion happens wherever they are
        ''' read.
        ''' </summary>
        <DataMember> Public Property DateFilterType As String
        <DataMember> Public Property DateFilterBy As String
        <DataMember> Public Property DateFilterValue As String

        <DataMember> Public Property SaleFilter As Boolean
        <DataMember> Public Property SaleFilterStatusIds As Integer()
        <DataMember> Public Property SaleFilterCategoryIds As Integer()
        <DataMember> Public Property SaleIsSold As Boolean

#End Region


    End Class

End Namespace

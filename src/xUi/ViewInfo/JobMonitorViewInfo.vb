' Extends the grid customisation record with the job monitor's filter settings in four groups:
' date, status, type and dealer. Every member is a data contract member, so the settings serialise
' with the rest of the contract.
Namespace xUi.ViewInfo
    <System.Runtime.Serialization.DataContract()>
    Public Class JobMonitorViewInfo
        Inherits GridViewCustomisationInfo

        Public Sub New(ByVal Grid As DevExpress.XtraGrid.Views.Base.BaseView)
            MyBase.New(Grid)
        End Sub

        <System.Runtime.Serialization.DataMember()> Public Property DateFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterType As String
        <System.Runtime.Serialization.DataMember()> Public Property DateFilterBy As String

        ''' <summary>
        ''' Each Enabled flag is stored separately from its id array, so a filter that is switched
        ''' off still keeps its saved ids.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterSelectedIds As Integer()

        <System.Runtime.Serialization.DataMember()> Public Property TypeFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property TypeFilterSelectedIds As Integer()

        <System.Runtime.Serialization.DataMember()> Public Property DealerFilterEnabled As Boolean
        <System.Runtime.Serialization.DataMember()> Public Property DealerFilterSelectedIds As Integer()
    End Class
End Namespace

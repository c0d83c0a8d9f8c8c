' Extends the grid customisation record with the ids chosen in four multi-select filters, each
' marked as a data contract member so a DataContract serializer writes and reads it.
Namespace xUi.ViewInfo
    <System.Runtime.Serialization.DataContract()>
    Public Class DealerMonitorViewInfo
        Inherits GridViewCustomisationInfo

        Public Sub New(ByVal Grid As DevExpress.XtraGrid.Views.Base.BaseView)
            MyBase.New(Grid)
        End Sub

        ''' <summary>
        ''' Each array is Nothing until assigned, which callers must tell apart from an empty
        ''' selection.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property StateFilterSelectedIds As Integer()
        <System.Runtime.Serialization.DataMember()> Public Property StatusFilterSelectedIds As Integer()
        <System.Runtime.Serialization.DataMember()> Public Property VendorFilterSelectedIds As Integer()
        <System.Runtime.Serialization.DataMember()> Public Property UserFilterSelectedIds As Integer()
    End Class
End Namespace

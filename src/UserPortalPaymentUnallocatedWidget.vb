''' <summary>
''' Sets only its caption and image. It has no grid or data loading.
''' </summary>
Public Class UserPortalPaymentUnallocatedWidget
    Inherits UserPortalBaseWidget

    Public Sub New()
        MyBase.New

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Dealer Payments Unallocated"
        Me.Image = Global.Belnorex.Resources.Images.DealerPaymentSvg
    End Sub

End Class

Imports System.Windows.Forms

''' <summary>
''' Controls and layout are declared in the designer part.
''' </summary>
Public Class frmLicense

    ''' <summary>
    ''' Controls stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

End Class

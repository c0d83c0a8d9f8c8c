Imports System.ComponentModel
Imports Belnorex.Extensions
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects

Public Class frmNewClient
    ''' <summary>
    ''' The designer layout leaves the wizard control hidden.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
End Class

Public Class frmReminderManager

    ''' <summary>
    ''' InitializeComponent must run first; it creates and docks GridNoteReminders1.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class

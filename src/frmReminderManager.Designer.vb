<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminderManager
    Inherits Xui.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReminderManager))
        Me.GridNoteReminders1 = New Belnorex.Xui.BelnorexGridNoteMonitor()
        Me.SuspendLayout()
        '
        'GridNoteReminders1
        '
        Me.GridNoteReminders1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridNoteReminders1.Location = New System.Drawing.Point(0, 0)
        Me.GridNoteReminders1.Name = "GridNoteReminders1"
        Me.GridNoteReminders1.ShowUserManager = True
        Me.GridNoteReminders1.Size = New System.Drawing.Size(998, 670)
        Me.GridNoteReminders1.TabIndex = 1
        Me.GridNoteReminders1.UserID = -1
        '
        'frmReminderManager
        '
        Me.ClientSize = New System.Drawing.Size(998, 670)
        Me.Controls.Add(Me.GridNoteReminders1)
        Me.Icon = (CType(resources.GetObject("$this.Icon"), System.Drawing.Icon))
        Me.Name = "frmReminderManager"
        Me.Text = "Reminder Manager"

        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridNoteReminders1 As Xui.BelnorexGridNoteMonitor
End Class

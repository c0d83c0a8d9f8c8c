<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserHardwareMonitor
    Inherits xUi.BaseMonitor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserHardwareMonitor))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRequestingUser = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComputerName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComputerUser = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProvidedName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsAuthorised = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAuthorisedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAuthorisedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDenied = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 68)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManagerBase
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(589, 250)
        Me.GridControl1.TabIndex = 12
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRequestingUser, Me.colIP, Me.colComputerName, Me.colComputerUser, Me.colComment, Me.colProvidedName, Me.colIsAuthorised, Me.colAuthorisedBy, Me.colAuthorisedOn, Me.colIsDenied, Me.colCreatedOn})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridView1.OptionsLayout.LayoutVersion = "4.1"
        Me.GridView1.OptionsDetail.EnableMasterViewMode = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colRequestingUser
        '
        Me.colRequestingUser.Caption = "Requesting User"
        Me.colRequestingUser.Name = "colRequestingUser"
        Me.colRequestingUser.OptionsColumn.AllowFocus = False
        Me.colRequestingUser.Visible = True
        Me.colRequestingUser.VisibleIndex = 0
        '
        'colIP
        '
        Me.colIP.Caption = "IP"
        Me.colIP.Name = "colIP"
        Me.colIP.OptionsColumn.AllowFocus = False
        Me.colIP.Visible = True
        Me.colIP.VisibleIndex = 1
        '
        'colComputerName
        '
        Me.colComputerName.Caption = "Computer Name"
        Me.colComputerName.Name = "colComputerName"
        Me.colComputerName.OptionsColumn.AllowFocus = False
        Me.colComputerName.Visible = True
        Me.colComputerName.VisibleIndex = 2
        '
        'colComputerUser
        '
        Me.colComputerUser.Caption = "User"
        Me.colComputerUser.Name = "colComputerUser"
        Me.colComputerUser.OptionsColumn.AllowFocus = False
        Me.colComputerUser.Visible = True
        Me.colComputerUser.VisibleIndex = 3
        '
        'colComment
        '
        Me.colComment.Caption = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.OptionsColumn.AllowFocus = False
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 4
        '
        'colProvidedName
        '
        Me.colProvidedName.Caption = "Name Provided"
        Me.colProvidedName.Name = "colProvidedName"
        Me.colProvidedName.OptionsColumn.AllowFocus = False
        Me.colProvidedName.Visible = True
        Me.colProvidedName.VisibleIndex = 5
        '
        'colIsAuthorised
        '
        Me.colIsAuthorised.Caption = "Is Authorised"
        Me.colIsAuthorised.Name = "colIsAuthorised"
        Me.colIsAuthorised.OptionsColumn.AllowFocus = False
        Me.colIsAuthorised.Visible = True
        Me.colIsAuthorised.VisibleIndex = 6
        '
        'colAuthorisedBy
        '
        Me.colAuthorisedBy.Caption = "Authorised By"
        Me.colAuthorisedBy.Name = "colAuthorisedBy"
        Me.colAuthorisedBy.OptionsColumn.AllowFocus = False
        Me.colAuthorisedBy.Visible = True
        Me.colAuthorisedBy.VisibleIndex = 7
        '
        'colAuthorisedOn
        '
        Me.colAuthorisedOn.Caption = "Authorised On"
        Me.colAuthorisedOn.Name = "colAuthorisedOn"
        Me.colAuthorisedOn.OptionsColumn.AllowFocus = False
        Me.colAuthorisedOn.Visible = True
        Me.colAuthorisedOn.VisibleIndex = 8
        '
        'colIsDenied
        '
        Me.colIsDenied.Caption = "Denied Access"
        Me.colIsDenied.Name = "colIsDenied"
        Me.colIsDenied.OptionsColumn.AllowFocus = False
        Me.colIsDenied.Visible = True
        Me.colIsDenied.VisibleIndex = 9
        '
        'colCreatedOn
        '
        Me.colCreatedOn.Caption = "Created"
        Me.colCreatedOn.Name = "colCreatedOn"
        Me.colCreatedOn.OptionsColumn.AllowFocus = False
        Me.colCreatedOn.Visible = True
        Me.colCreatedOn.VisibleIndex = 10
        '
        'frmUserHardwareMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 344)
        Me.Controls.Add(Me.GridControl1)
        Me.GridControl = Me.GridControl1
        Me.HeaderTitle = "User Hardware"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LoadDataOnOpen = True
        Me.Name = "frmUserHardwareMonitor"
        Me.Text = "User Hardware"
        Me.Controls.SetChildIndex(Me.GridControl1, 0)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRequestingUser As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComputerName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComputerUser As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProvidedName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsAuthorised As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAuthorisedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAuthorisedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDenied As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedOn As DevExpress.XtraGrid.Columns.GridColumn
End Class

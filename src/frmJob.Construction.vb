' Builds the detail form for a Job, exposing its detail item as a Job and handing note display to
' the notes grid.
Imports DevExpress.XtraBars
Imports Belnorex.xUi
Imports Belnorex.Data
Imports Belnorex.Actions
Imports Belnorex.Data.Objects

Partial Public Class frmJob
    Inherits BaseDetailForm

    ''' <summary>
    ''' The base constructor gets the ID and optional actions before the designer controls are
    ''' created.
    ''' </summary>
    Public Sub New(ID As Object, Optional _OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, _OpenActions)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public ReadOnly Property Job As Job
        Get
            Return Me.DetailItem
        End Get
    End Property
    Public Overrides Function DetailItemType() As Type
        Return GetType(Job)
    End Function
    ''' <summary>
    ''' Passes the note to grdJobNotes so the grid brings it into view.
    ''' </summary>
    Public Overrides Sub MakeNoteVisible(Note As Data.Objects.Note)
        grdJobNotes.MakeNoteVisible(Note)


    End Sub


End Class

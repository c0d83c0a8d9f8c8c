' Fills a grid with the quote tools whose tool type is the link value, using a data session that
' each controller opens once in its constructor and reuses for every load.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Tile
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports Belnorex.Data.Objects
Imports Belnorex.Data
Imports Belnorex.xUtils
Imports Belnorex.xUi
Public Class ToolDisplayController
    Private gc As GridControl
    Private gv As BaseView
    Private Session As IBelnorexSession

    Public Sub New(grid As GridControl)
        gc = grid
        gv = grid.FocusedView
        ' Opened once here, so every later call to LoadLinks queries through this same session.
        Session = DataModule.CreateSession()
    End Sub

    Public Sub LoadLinks()

        ' Filters on the tool type equalling the link value, so tools of any other type never
        ' reach the grid.
        Dim col As XPCollection(Of QuoteTool) = Session.GetCollection(Of QuoteTool)(New BinaryOperator(QuoteTool.Fields.ToolType, New OperandValue(QuoteTool.ToolTypeEnum.ToolLink), BinaryOperatorType.Equal), False, Nothing, False, False)
        ' Assigning the collection replaces whatever the grid was bound to before.
        gc.DataSource = col
    End Sub

    Private Sub tile_click(sender As Object, e As TileItemEventArgs)

    End Sub
End Class

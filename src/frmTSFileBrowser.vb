' A form that browses folders and files stored on Program.FileServer for one QuoteToolInfo,
' showing them in a grid. The current relative folder is held in CWD. Double-clicking a folder
' descends into it, the up button climbs one level, and deleting a file removes it; each of these
' calls List to fetch the contents again. List fetches on a background task and passes the result
' and the progress bar state back to the UI thread through LoadList and ShowProgress.
' Double-clicking a file downloads it when needed and then runs it.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports Belnorex.Core
Imports Belnorex.Communication
Imports Belnorex.Extensions
Imports Belnorex.Paths
Imports System.IO
Imports DevExpress.XtraEditors
Imports Belnorex.Data.Objects
Imports Belnorex.Pritetro

Public Class frmTSFileBrowser
    Inherits xUi.BaseForm

    Public Sub New(QuoteTool As QuoteToolInfo)
        InitializeComponent()
        Me.quoteTool = QuoteTool

    End Sub

#Region "Grid"
    Private quoteTool As QuoteToolInfo

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        If e.Column Is colSize Then
            e.DisplayText = CLng(e.Value).ToFileSizeDisplay
        End If
    End Sub

    Private Sub GridView1_CustomDrawCell(ByVal sender As Object, ByVal e As RowCellCustomDrawEventArgs) Handles GridView1.CustomDrawCell
        If e.Column Is colName Then
            Dim r = e.Bounds
            ' Image index 0 marks a folder and index 1 marks a file. The icon is drawn at the
            ' cell's top-left corner.
            e.Cache.DrawImage(ImageCollection1.Images(If(CBool(GridView1.GetRow(e.RowHandle).IsFolder), 0, 1)), r.X, r.Y)
            Dim size As SizeF = e.Cache.CalcTextSize(e.DisplayText, e.Appearance.GetFont())
            ' The text starts after the icon width plus a 4-pixel gap and is centred vertically.
            ' The offset always uses the width of image 0, whether the row is a folder or a file.
            Dim r1 As New Rectangle(r.X + ImageCollection1.Images(0).Width + 4, CInt(r.Y + (r.Height - size.Height) / 2), r.Width - (ImageCollection1.Images(0).Width + 4), e.Bounds.Height)
            e.Cache.DrawString(e.DisplayText, e.Appearance.GetFont(), e.Appearance.GetForeBrush(e.Cache), r1, New StringFormatInfo(New StringFormat(StringFormatFlags.NoWrap)))
            ' Marking the event handled stops the grid from drawing the default text over the
            ' custom drawing.
            e.Handled = True
        End If
    End Sub

    Private Sub GridControl1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles GridControl1.MouseDoubleClick
        If GridView1.IsValidRowHandle(GridView1.FocusedRowHandle) AndAlso GridView1.IsDataRow(GridView1.FocusedRowHandle) Then
            Dim folderFile = DirectCast(GridView1.GetFocusedRow(), FolderFileInfo)
            If folderFile.IsFolder Then
                ' CWD always ends with a backslash, except at the root, where it is empty. For
                ' example, "Docs\" plus "A" gives "Docs\A\".
                CWD = CWD & folderFile.Name & "\"
                List()
            Else
                Dim pritetroFile As New PritetroFileInfo(quoteTool, Path.Combine(CWD, folderFile.Name))
                ' The local copy is reused only if it exists and its length matches the size
                ' reported by the server. Otherwise the file is downloaded again and run in the
                ' completion callback.
                If Not File.Exists(pritetroFile.GetLocalFilePath) OrElse New FileInfo(pritetroFile.GetLocalFilePath).Length <> folderFile.Size Then
                    xUtils.AttachmentHelper.DownloadFile(Program.FileServer, pritetroFile, Me, Sub(Transfer As FileTransferDownload)
                                                                                               Dim result = pritetroFile.RunFile
                                                                                               result.OnError(Sub(result2) XtraMessageBox.Show((result2).ErrorMessage))
                                                                                           End Sub, Nothing)
                Else
                    Dim result = pritetroFile.RunFile
                    result.OnError(Sub(result2) XtraMessageBox.Show((result2).ErrorMessage))
                End If

            End If
        End If
    End Sub
    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        If e.MenuType = GridMenuType.Row AndAlso e.HitInfo.InRow Then
            Dim bm = DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Delete", AddressOf DeleteFile_ItemClick, Resources.Images.Delete16))
            ' The row handle is stored in the item's Tag so that DeleteFile_ItemClick can look up
            ' the clicked row.
            DirectCast(e.Menu, DXSubMenuItem).Items(bm).Tag = e.HitInfo.RowHandle
        End If
    End Sub
    Private Sub DeleteFile_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As DXMenuItem = TryCast(sender, DXMenuItem)
        If item Is Nothing Then Return

        Dim folderFile = DirectCast(GridView1.GetRow(CInt(item.Tag)), FolderFileInfo)
        Program.FileServer.DeleteFile(New PritetroFileInfo(quoteTool, Path.Combine(CWD, folderFile.Name)).GetRelativePath(), 0)

        List()
    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        If CWD.TrimEnd("\".ToCharArray).Contains("\") Then
            ' For "A\B\", the trimmed path is "A\B" and its last backslash is at index 1, so CWD
            ' becomes "A\". For a single level such as "A\", the else branch returns to the root
            ' "".
            CWD = CWD.TrimEnd("\".ToCharArray).Substring(0, CWD.TrimEnd("\".ToCharArray).LastIndexOf("\")) & "\"
        Else
            CWD = ""
        End If
        List()
    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        List()
    End Sub
#End Region

#Region "FileServer"

    Private _cwd As String = ""

    Public Property CWD() As String
        Get
            Return _cwd
        End Get
        Set(ByVal Value As String)
            _cwd = Value
            ' The up button is disabled at the root, where CWD is empty.
            BarLargeButtonItem1.Enabled = Not String.IsNullOrEmpty(CWD)

        End Set
    End Property

    Private Sub frmTSFileBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The bar manager is initialized before the first List call reads and toggles barStatus.
        BarManager1.ForceInitialize()
        List()
    End Sub

    Private Sub List()
        ' A visible barStatus serves as the busy flag, so a refresh requested while one is running
        ' is dropped.
        If barStatus.Visible = True Then Return

        ShowProgress(True)

        Task.Factory.StartNew(Sub()
                                  Try
                                      ' This line runs off the UI thread and reads CWD at the
                                      ' moment the task executes.
                                      Dim files = New BindingList(Of FolderFileInfo)(Program.FileServer.FileList(New PritetroFileInfo(quoteTool, CWD).GetRelativePath, 0))

                                      LoadList(files)
                                  Catch ex As Exception
                                      Invoke(New System.Action(Sub() XtraMessageBox.Show(ex.Message)))
                                  Finally
                                      ' Hiding the progress bar in Finally clears the busy flag
                                      ' even after a failure, so later List calls are not blocked.
                                      ShowProgress(False)
                                  End Try

                              End Sub)

    End Sub

    Private Sub LoadList(list As BindingList(Of FolderFileInfo))
        If InvokeRequired Then
            ' When called from the background task, the method re-invokes itself on the UI thread
            ' before touching the grid.
            Invoke(New Action(Of BindingList(Of FolderFileInfo))(AddressOf LoadList), list)
            Return
        End If

        GridControl1.DataSource = list

    End Sub

    Sub ShowProgress(Visible As Boolean)
        If InvokeRequired Then
            ' The UI-thread re-entry works the same way as in LoadList.
            Invoke(New Action(Of Boolean)(AddressOf ShowProgress), Visible)
            Return
        End If
        barStatus.Visible = Visible
    End Sub
#End Region

End Class

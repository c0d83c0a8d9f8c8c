' Imports rows from a chosen sheet of an .xls workbook as new Entity records, through a wizard
' that moves from file, to sheet, to column mapping, to import, to result. Picking a sheet reads
' the header row into ExcelColumns and auto-maps each importable Entity property to a column with
' a loose title match; unmatched properties wait in AvailableFields until dragged onto the mapping
' grid. Entering the import page starts DoImport on a background task, which builds one entity per
' row in a nested session and saves the outer session every 200 rows. The worker shares the
' counters and the cancel and importing flags with the UI thread, and reaches controls through
' Invoke.
Imports DevExpress.Data.Extensions
Imports DevExpress.Data.Filtering
Imports DevExpress.Spreadsheet
Imports DevExpress.Spreadsheet.Export
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.Xpo.Metadata
Imports DevExpress.XtraEditors
Imports Belnorex.Attributes
Imports Belnorex.Data
Imports Belnorex.Data.Helpers
Imports Belnorex.Data.Objects
Imports Belnorex.Helpers
Imports Belnorex.Importer
Imports Belnorex.xUi
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text

Namespace xWinClient
Public Class frmClientImport
    Inherits BaseForm
    ''' <summary>
    ''' Number of data rows read by DoImport; it is also baked into the progress display format, and
    ''' SetupExcelColumns resets it to zero.
    ''' </summary>
    Private RowCount As Integer
    ''' <summary>
    ''' Preview rows from the last refresh, disposed and replaced each time the example is reloaded.
    ''' </summary>
    Private ExampleData As DataTable
    ''' <summary>
    ''' Written by the import worker and read on the UI thread through Invoke. After each row
    ''' Processed equals Success plus Failed, and ImportData and SetupExcelColumns both reset all
    ''' three.
    ''' </summary>
    Private Processed As Integer = 0
    Private Success As Integer = 0
    Private Failed As Integer = 0
    ''' <summary>
    ''' One entry per column of the sheet's used range, in sheet order. It feeds both luExcelColumns
    ''' and the title matching in GetImportColumn.
    ''' </summary>
    Private ExcelColumns As New ExcelColumnCollection
    ''' <summary>
    ''' Entity fields not yet mapped. Dragging moves one to Fields and the row menu moves it back; a
    ''' required field left here blocks leaving the mapping page.
    ''' </summary>
    Private AvailableFields As New BindingList(Of DataField)
    ''' <summary>
    ''' Rows of the mapping grid, which is bound to this list. DoImport walks every entry once for
    ''' each data row.
    ''' </summary>
    Private Fields As New BindingList(Of ImportColumn)
    ''' <summary>
    ''' At most one cell editor per member type, built lazily by AddEditor and handed out in
    ''' CustomRowCellEdit for rows whose value is entered by hand.
    ''' </summary>
    Private FieldEditors As New Dictionary(Of Type, Repository.RepositoryItem)
    ''' <summary>
    ''' Assigned only when DoImport reaches its end, so a run that stops on a save error leaves the
    ''' previous text for btnSaveLog to write.
    ''' </summary>
    Private ImportLog As String
    Private IsComplete As Boolean = False
    ''' <summary>
    ''' Set from FormClosing and read by the worker at the top of each row.
    ''' </summary>
    Private IsImportCancelled As Boolean = False
    Private IsImporting As Boolean = False

    ''' <summary>
    ''' Three cases: an import is running (offer to cancel and wait), the wizard has not finished
    ''' (confirm), or it is complete (close without asking).
    ''' </summary>
    Private Sub frmClientImport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If IsImporting Then
            Dim result = XtraMessageBox.Show("Import currently in progress, do you wish to cancel this import?", "Cancel import?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                IsImportCancelled = True 'eventually will finish
                Dim signal = Now
                ' Messages must be pumped while waiting. The worker's Invoke calls only return
                ' once the UI thread runs them, and the task continuation clears IsImporting
                ' through Invoke, so a plain wait would never see the flag change.
                While IsImporting = True AndAlso Now.Subtract(signal).TotalSeconds <= 10
                    Application.DoEvents()
                End While
                ' After the 10 second limit the error is shown but e.Cancel is left unset, so the
                ' form still closes.
                If IsImporting = True Then
                    XtraMessageBox.Show("Could not stop the import process in 10 seconds, please report to your system administrator", "Error while stopping import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    'complete and allow form to close
                End If
            Else
                ' Answering No keeps the form open and lets the import carry on.
                e.Cancel = True
            End If
        ElseIf Not IsComplete Then
            ' Reached on any page before the import has completed, including when no import was
            ' started.
            Dim result = XtraMessageBox.Show("Are you sure you wish to close this import?", "Close import", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Binds the grids and lookups before any wizard page is shown.
    ''' </summary>
    Private Sub frmClientImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupLookups()
    End Sub

    ''' <summary>
    ''' Builds an editor once per member type. BaseObject-derived types get a lookup filled by
    ''' SetupLookupEditAsync, and enums get a fixed list of values. Any other type gets no entry
    ''' here, so the grid falls back to its default editor.
    ''' </summary>
    Private Sub AddEditor(DataType As Type)
        If FieldEditors.ContainsKey(DataType) Then Exit Sub

        If GetType(BaseObject).IsAssignableFrom(DataType) Then
            'add RLU
            Dim rlu As New Repository.RepositoryItemLookUpEdit
            rlu.Name = "rlu" & DataType.Name
            FieldEditors.Add(DataType, rlu)
            SetupLookupEditAsync(DataType, rlu, Nothing, False, True, False)
        ElseIf DataType.IsEnum Then
            Dim rlu As New Repository.RepositoryItemLookUpEdit
            rlu.Name = "rlu" & DataType.Name
            FieldEditors.Add(DataType, rlu)
            ' Typing is disabled, so only a listed enum member can be picked.
            rlu.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Dim list As New List(Of Object)
            ' Each value becomes an ID/Title pair; for example, value 2 named Closed gives ID 2,
            ' Title "Closed". Because ValueMember is ID, the stored DefaultValue is the enum value
            ' itself.
            For Each i In System.Enum.GetValues(DataType)
                list.Add(New With {.ID = i, .Title = System.Enum.GetName(DataType, i)})
            Next
            rlu.DataSource = list
            rlu.ValueMember = "ID"
            rlu.DisplayMember = "Title"
        End If
    End Sub

    ''' <summary>
    ''' The grid shows the new row at once because it is bound to Fields. The editor for the field's
    ''' type is prepared here so that CustomRowCellEdit can find it.
    ''' </summary>
    Private Sub AddImportColumn(NewImportColumn As ImportColumn)
        Fields.Add(NewImportColumn)
        'add required editors
        AddEditor(NewImportColumn.Field.MemberInfo.MemberType)
    End Sub

    ''' <summary>
    ''' Previews the sheet through the Jet OLE DB provider. HDR follows the header check box, and
    ''' IMEX=1 makes Jet read mixed-type columns as text. Clearing the grid first means any failure
    ''' leaves it empty.
    ''' </summary>
    Private Sub btnRefreshExample_Click(sender As Object, e As EventArgs) Handles btnRefreshExample.Click
        grdvExample.Columns.Clear()
        grdExample.DataSource = Nothing
        grdvExample.BeginDataUpdate()

        Try
            'setup
            Using sqlconn As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & ButtonEdit1.EditValue & """;Extended Properties=""Excel 8.0;HDR=" & If(chkColumnHeaders.Checked, "Yes", "No") & ";IMEX=1"";")
                sqlconn.Open()

                'setup command
                Dim sqlCmd = sqlconn.CreateCommand
                ' The TOP limit counts the rows skipped below as well, so TOP 10 with a start row
                ' of 3 previews 8 rows.
                sqlCmd.CommandText = "SELECT TOP " & SpinEdit2.EditValue & " * FROM [" & luSheets.EditValue & "]"

                'skip rows before the data begins
                Dim sqlCmdReader As System.Data.OleDb.OleDbDataReader = sqlCmd.ExecuteReader
                Dim i As Integer = 1
                ' The counter starts at 1, so a start row of 1 skips nothing and a start row of 3
                ' reads and discards two rows.
                Do Until i >= SpinEdit1.EditValue
                    sqlCmdReader.Read()
                    i += 1
                Loop

                'put data into table
                If ExampleData IsNot Nothing Then ExampleData.Dispose()
                ExampleData = New DataTable
                ' Load takes every row left in the reader after the skipped ones.
                ExampleData.Load(sqlCmdReader)

                'update grid
                grdExample.DataSource = ExampleData

                'clean up
                sqlconn.Close()
            End Using

        Catch ex As Exception

        Finally
            ' Pairs with BeginDataUpdate above, whether or not the load failed.
            grdvExample.EndDataUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the last import's log to a text file whose default name carries the current time. A
    ''' missing folder is created first, and any failure is reported before stopping.
    ''' </summary>
    Private Sub btnSaveLog_Click(sender As Object, e As EventArgs) Handles btnSaveLog.Click
        Using SaveDlg As New SaveFileDialog()
            SaveDlg.Title = "Select where to save Import Log Results"
            SaveDlg.DefaultExt = "txt"
            SaveDlg.Filter = "Log Files|*.txt"
            ' The format gives names such as importlog-2024-01-31 1405.txt.
            SaveDlg.FileName = "importlog-" & Now.ToString("yyyy-MM-dd HHmm") & ".txt"
            SaveDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            If SaveDlg.ShowDialog = DialogResult.OK Then
                'check path
                Dim FolderPath = System.IO.Path.GetDirectoryName(SaveDlg.FileName)
                If IO.Directory.Exists(FolderPath) = False Then
                    Try
                        IO.Directory.CreateDirectory(FolderPath)
                    Catch ex As Exception
                        XtraMessageBox.Show("Couldn't create path, error: " & ex.Message, "Error on save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End If

                Try
                    IO.File.WriteAllText(SaveDlg.FileName, ImportLog)
                Catch ex As Exception
                    XtraMessageBox.Show("Couldn't save log, error: " & ex.Message, "Error on save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
                XtraMessageBox.Show("Log file saved to: " & SaveDlg.FileName, "Log Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only .xls files are offered. Picking one clears the sheet choice, which ends
    ''' luSheets_EditValueChanged early because the value is Nothing. The sheet list is reloaded
    ''' only when the option page is entered.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        'open excel file
        Using FileDialog As New OpenFileDialog()
            FileDialog.Filter = "Excel Files|*.xls"
            FileDialog.DefaultExt = ".xls"
            If FileDialog.ShowDialog() = DialogResult.OK Then
                ButtonEdit1.EditValue = FileDialog.FileName
                luSheets.EditValue = Nothing
                pgeFile.AllowNext = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Pairs a field with the first Excel column whose title loosely equals the field title,
    ''' ignoring letter case and skipping a space or underscore on either side. For example, Excel
    ''' "first_name" matches field "FirstName", and Excel "firstname" matches field "First Name".
    ''' The check ends when the Excel title runs out, so an Excel title that is a prefix of the
    ''' field title also matches: "Cust" matches "Customer".
    ''' </summary>
    Private Function GetImportColumn(Field As DataField) As ImportColumn
        Dim NewImportColumn As New ImportColumn(Field)
        For Each Col As ExcelColumn In ExcelColumns
            Dim bIsMatch As Boolean = True
            Dim ColValue As Char() = Col.Title.ToCharArray
            Dim FieldValue As Char() = NewImportColumn.Field.Title.ToCharArray
            Dim EColIndex As Integer = 0
            For ColIndex As Integer = 0 To (ColValue.Length - 1)
                ' The field title is used up while Excel characters remain, e.g. Excel "Names"
                ' against field "Name", so there is no match.
                If EColIndex > FieldValue.Length - 1 Then
                    'length has exceeded, no further matchs
                    bIsMatch = False
                    Exit For
                End If

                If ColValue(ColIndex) = FieldValue(EColIndex) Then
                    EColIndex += 1
                ElseIf (Char.IsLetter(ColValue(ColIndex)) AndAlso Char.IsLetter(FieldValue(EColIndex))) And Char.ToLower(ColValue(ColIndex)) = Char.ToLower(FieldValue(EColIndex)) Then
                    'don't care about the letter case difference, this is what we are trying to correct
                    EColIndex += 1
                ElseIf (ColValue(ColIndex) = "_"c Or ColValue(ColIndex) = " "c) AndAlso ColIndex < ColValue.Length - 1 AndAlso Char.ToLower(ColValue(ColIndex + 1)) = Char.ToLower(FieldValue(EColIndex)) Then
                    'if _ and next char is a match, do +1 to colIndex and +1 to eindex
                    ColIndex += 1
                    ' Together with the ColIndex step above and the loop's own increment, this
                    ' consumes the separator and the next Excel character, and one field
                    ' character.
                    EColIndex += 1
                ElseIf (FieldValue(EColIndex) = " "c Or FieldValue(EColIndex) = "_"c) AndAlso EColIndex < FieldValue.Length - 1 AndAlso Char.ToLower(FieldValue(EColIndex + 1)) = Char.ToLower(ColValue(ColIndex)) Then
                    'if _ in the field and next char is a match, skip past both in the field
                    EColIndex += 2
                Else
                    ' Any other mismatch rules this column out and the next column is tried.
                    bIsMatch = False
                    Exit For
                End If
            Next

            If bIsMatch Then
                'found match 
                NewImportColumn.ExcelColumn = Col
                ' Columns are tried in sheet order, so the leftmost match wins.
                Exit For
            End If
        Next

        ' ExcelColumn stays Nothing when nothing matched; SetupExcelColumns relies on this to
        ' decide whether a field goes to the grid or to the available list.
        Return NewImportColumn
    End Function

    ''' <summary>
    ''' Moves a dropped field from the available list into the mapping grid, auto-matching an Excel
    ''' column as it does so.
    ''' </summary>
    Private Sub grdMapping_DragDrop(sender As Object, e As DragEventArgs) Handles grdMapping.DragDrop
        'get data
        Dim Field As DataField = Nothing
        Try
            Field = e.Data.GetData(GetType(DataField))
        Catch ex As Exception

        End Try

        'remove from available fields
        AvailableFields.Remove(Field)

        'shift selected index to the appropriate field
        Dim selIndex = lstFields.SelectedIndex
        ' The list is rebound to a new title-sorted copy, while AvailableFields itself stays in
        ' insertion order.
        lstFields.DataSource = AvailableFields.OrderBy(Function(item) item.Title).ToList
        ' Keeps the selection at the same position, clamped to the last item. With 5 items and
        ' index 4 selected, one removal leaves 4 items, so index 3 is selected.
        lstFields.SelectedIndex = If(lstFields.ItemCount < selIndex + 1, lstFields.ItemCount - 1, selIndex)
        lstFields.MakeItemVisible(lstFields.SelectedIndex)

        'add to fields
        'add to grid
        Dim NewImportColumn As ImportColumn = GetImportColumn(Field)
        AddImportColumn(NewImportColumn)
    End Sub

    ''' <summary>
    ''' Only a DataField payload gets the Move effect. Other drags keep no effect, so they are never
    ''' dropped.
    ''' </summary>
    Private Sub grdMapping_DragOver(sender As Object, e As DragEventArgs) Handles grdMapping.DragOver
        'get data
        Dim Field As DataField = Nothing
        Try
            Field = e.Data.GetData(GetType(DataField))
        Catch ex As Exception

        End Try

        If Field IsNot Nothing Then e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' For rows that read from Excel, the value cell shows the mapped column's title, or nothing
    ''' when none is mapped. Entered rows keep their editor's own display text. IsValidIndex guards
    ''' against row indexes outside Fields.
    ''' </summary>
    Private Sub grdvMapping_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles grdvMapping.CustomColumnDisplayText
        Dim col As ImportColumn = Nothing
        If Fields.IsValidIndex(e.ListSourceRowIndex) Then col = Fields(e.ListSourceRowIndex)
        If e.Column Is colValue And col IsNot Nothing Then
            'setup column name
            If col.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                e.DisplayText = If(col.ExcelColumn IsNot Nothing, col.ExcelColumn.Title, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the value cell's editor per row: the Excel column lookup for FromExcel rows, otherwise
    ''' the editor for the field's member type if one was built.
    ''' </summary>
    Private Sub grdvMapping_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles grdvMapping.CustomRowCellEdit
        If e.Column Is colValue Then
            Dim col As ImportColumn = grdvMapping.GetRow(e.RowHandle)
            If col.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                e.RepositoryItem = luExcelColumns
            ElseIf FieldEditors.ContainsKey(col.Field.MemberInfo.MemberType) Then
                e.RepositoryItem = FieldEditors(col.Field.MemberInfo.MemberType)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The value column is unbound. Reads and writes go to ExcelColumn or DefaultValue according to
    ''' the row's ValueType, and switching the type leaves the other property's old value in place
    ''' but unused.
    ''' </summary>
    Private Sub grdvMapping_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles grdvMapping.CustomUnboundColumnData
        If e.Column Is colValue Then
            Dim col As ImportColumn = TryCast(e.Row, ImportColumn)
            If e.IsGetData Then
                If col.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                    e.Value = If(col.ExcelColumn IsNot Nothing, col.ExcelColumn, Nothing)
                Else
                    e.Value = col.DefaultValue
                End If
            Else
                'set
                If col.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                    ' The lookup's value member is "This", so e.Value arrives as the ExcelColumn
                    ' object itself.
                    col.ExcelColumn = e.Value
                Else
                    col.DefaultValue = e.Value
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a "Remove" item that sends the clicked row's field back to the available list.
    ''' </summary>
    Private Sub grdvMapping_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvMapping.PopupMenuShowing
        'only implement this if a row is right clicked as a menu option to remove the column
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.InRow Then
            'create menu item
            Dim RowCol As ImportColumn = grdvMapping.GetRow(e.HitInfo.RowHandle)
            ' The lambda captures RowCol, so it removes the row that was right-clicked even if
            ' focus moves before the item is chosen.
            Dim RemoveItem As New DXMenuItem("Remove " & RowCol.Field.Title, Sub()
                                                                                 'remove from collection
                                                                                 Dim selIndex = lstFields.SelectedIndex
                                                                                 AvailableFields.Add(RowCol.Field)
                                                                                 lstFields.DataSource = AvailableFields.OrderBy(Function(item) item.Title).ToList
                                                                                 lstFields.SelectedIndex = If(lstFields.ItemCount < selIndex + 1, lstFields.ItemCount - 1, selIndex)
                                                                                 lstFields.MakeItemVisible(lstFields.SelectedIndex)
                                                                                 ' Removal from the bound Fields list drops the row
                                                                                 ' from the grid.
                                                                                 Fields.Remove(RowCol)
                                                                             End Sub)
            CType(e.Menu, DXSubMenuItem).Items.Add(RemoveItem)
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker task. It loads the workbook, copies the used range into a DataTable, then
    ''' builds, fills and commits one Entity per row, writing a line to the log for each row. UI
    ''' updates go through Invoke.
    ''' </summary>
    Private Sub DoImport()
        Dim LogText As New System.Text.StringBuilder

        'start
        Using book As New Workbook()

        'load excel
        book.LoadDocument(ButtonEdit1.EditValue)
        UpdateImportLabel("opening excel file")
        Dim sheet As Worksheet
        LogText.AppendLine(String.Format("Opening file {0}", ButtonEdit1.EditValue))
        LogText.AppendLine(String.Format("Reading file sheet {0}", luSheets.EditValue))

        ' The sheet is looked up by the name chosen in luSheets.
        sheet = book.Worksheets(luSheets.EditValue.ToString)

        'setup table
        UpdateImportLabel("loading all rows from excel file")
        LogText.AppendLine("Reading remaining rows")
        ' Its tick count is stamped on every entity from this run, so a cancelled run can delete
        ' exactly its own rows.
        Dim ImportId As Date = DateTime.Now
        ' With True, the used range's first row supplies the column names and the data starts
        ' below it. r(Column.ExcelColumn.Index) must therefore use the same used-range column
        ' order that SetupExcelColumns builds.
        Using TempTable As DataTable = sheet.CreateDataTable(sheet.GetUsedRange, True)
            Dim tableExporter As DataTableExporter = sheet.CreateDataTableExporter(sheet.GetUsedRange, TempTable, True)
            ' The handler leaves the event arguments untouched.
            AddHandler tableExporter.CellValueConversionError, Sub(o, e)
                                                                   Return
                                                               End Sub
            tableExporter.Export()

            UpdateImportLabel("starting import")
            ' Header row excluded, since the table was created with headers.
            RowCount = TempTable.Rows.Count
            LogText.AppendLine(String.Format("Read {0} rows", RowCount))
            ' Invoke is synchronous, so the label and progress maximum are set before the first
            ' row is processed.
            Invoke(Sub()
                       lblTotal.Text = Processed.ToString & " of " & RowCount
                       prgImport.Properties.Maximum = RowCount
                   End Sub)
            'import
            'open session
            Using NewDefaultSession As BelnorexSession = DataModule.CreateSession()
                'setup cache
                Dim CacheHashes As New Dictionary(Of Type, Hashtable)

                'loop through items
                For Each r As DataRow In TempTable.Rows
                    ' Cancellation is checked once per row, so the row in progress always finishes
                    ' first.
                    If IsImportCancelled Then Exit For

                    ' Each log line starts with the zero-based row number, since Processed is only
                    ' incremented after the row.
                    LogText.Append(String.Format("{0}) ", Processed))
                    'nested session
                    Using nestedUow As BelnorexNestedSession = NewDefaultSession.BeginNestedSession
                        ' Each row gets its own nested session, so a failed row can be dropped
                        ' without touching rows already accepted.
                        Dim newEntity As New Entity(nestedUow)
                        newEntity.IsAuditingAsync = False
                        newEntity.ImportId = ImportId.Ticks
                        Dim MissingRequired As Boolean = False
                        For Each Column As ImportColumn In Fields
                            ' Rows without a field are skipped.
                            If Column.Field Is Nothing Then Continue For
                            'setup
                            Dim newValue As Object = Nothing
                            Dim ExcelValue As Object = Nothing
                            ' Entered columns use the same constant for every row, while FromExcel
                            ' columns read the mapped cell.
                            If Column.ValueType = ImportColumn.ValueTypeEnum.Entered Then
                                ExcelValue = Column.DefaultValue
                            ElseIf Column.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                                ' ExcelValue may be DBNull for an empty cell.
                                ExcelValue = r(Column.ExcelColumn.Index)
                            End If
                            'map specialized types first
                            If Column.Field.MemberInfo.ReferenceType IsNot Nothing Then
                                'reftype
                                If ExcelValue IsNot Nothing AndAlso ExcelValue IsNot DBNull.Value Then
                                    'first try and get by Primary Key
                                    Dim primaryKey As Object = Nothing
                                    ' Resolves a reference in two steps: first by primary key,
                                    ' converting the cell to the key's type, then by the class's
                                    ' lookup display property.
                                    Try
                                        'convert
                                        If Column.Field.MemberInfo.ReferenceType.KeyProperty.MemberType Is GetType(String) Then
                                            primaryKey = TryCast(ExcelValue, String)
                                        ElseIf IsNumeric(ExcelValue) Then
                                            If Column.Field.MemberInfo.ReferenceType.KeyProperty.MemberType Is GetType(Integer) Then
                                                ' Excel numbers arrive as Double, so a cell of 42
                                                ' becomes "42" through CStr and then parses to the
                                                ' Integer key 42.
                                                Integer.TryParse(CStr(ExcelValue), primaryKey)
                                            ElseIf Column.Field.MemberInfo.ReferenceType.KeyProperty.MemberType Is GetType(Long) Then
                                                Long.TryParse(CStr(ExcelValue), primaryKey)
                                            ElseIf Column.Field.MemberInfo.ReferenceType.KeyProperty.MemberType Is GetType(Guid) Then
                                                Guid.TryParse(CStr(ExcelValue), primaryKey)
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try

                                    'try and get object
                                    If primaryKey IsNot Nothing Then
                                        ' The object is found in the outer session and brought
                                        ' into the nested one, so the reference belongs to the
                                        ' same unit of work as the new entity.
                                        Dim retrievedObj = NewDefaultSession.GetObjectByKey(Column.Field.MemberInfo.ReferenceType.ClassType, primaryKey)
                                        If retrievedObj IsNot Nothing Then
                                            newValue = nestedUow.GetNestedObject(retrievedObj)
                                        End If
                                    End If

                                    'try and get object by its lookup display value
                                    If newValue Is Nothing Then
                                        'cache
                                        Dim DisplayProperty As PropertyInfo = GetLookupDisplayProperty(Column.Field.MemberInfo.ReferenceType.ClassType)
                                        ' The display lookup is only tried when the cell's runtime
                                        ' type equals the display property's type, e.g. a string
                                        ' cell against a string title.
                                        If DisplayProperty IsNot Nothing AndAlso ExcelValue.GetType Is DisplayProperty.PropertyType Then
                                            ' One cache per referenced class, kept for the whole
                                            ' import, so each distinct value is queried only once.
                                            If CacheHashes.ContainsKey(Column.Field.MemberInfo.ReferenceType.ClassType) = False Then CacheHashes.Add(Column.Field.MemberInfo.ReferenceType.ClassType, New Hashtable)
                                            If CacheHashes(Column.Field.MemberInfo.ReferenceType.ClassType).ContainsKey(ExcelValue) = False Then
                                                ' A miss is cached as Nothing too, so repeated
                                                ' unknown values are not queried again.
                                                CacheHashes(Column.Field.MemberInfo.ReferenceType.ClassType).Add(ExcelValue, NewDefaultSession.FindObject(Column.Field.MemberInfo.ReferenceType.ClassType, New BinaryOperator(New OperandProperty(DisplayProperty.Name), New OperandValue(ExcelValue), BinaryOperatorType.Equal)))
                                            End If

                                            ' A cached Nothing leaves the reference unset.
                                            If CacheHashes(Column.Field.MemberInfo.ReferenceType.ClassType).Item(ExcelValue) IsNot Nothing Then
                                                newValue = nestedUow.GetNestedObject(CacheHashes(Column.Field.MemberInfo.ReferenceType.ClassType).Item(ExcelValue))
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                'value type
                                Try
                                    ' Only Integer, Single, Double, Decimal, String and enum
                                    ' members are converted. An empty cell, or any other member
                                    ' type, leaves newValue as Nothing.
                                    If ExcelValue Is DBNull.Value Then
                                        newValue = Nothing
                                    ElseIf Column.Field.MemberInfo.MemberType Is GetType(Integer) Then
                                        newValue = Convert.ToInt32(ExcelValue)
                                    ElseIf Column.Field.MemberInfo.MemberType Is GetType(Single) Then
                                        newValue = Convert.ToSingle(ExcelValue)
                                    ElseIf Column.Field.MemberInfo.MemberType Is GetType(Double) Then
                                        newValue = Convert.ToDouble(ExcelValue)
                                    ElseIf Column.Field.MemberInfo.MemberType Is GetType(Decimal) Then
                                        newValue = Convert.ToDecimal(ExcelValue)
                                    ElseIf Column.Field.MemberInfo.MemberType Is GetType(String) Then
                                        newValue = Convert.ToString(ExcelValue)
                                    ElseIf Column.Field.MemberInfo.MemberType.IsEnum Then
                                        ' Enum.Parse accepts a member name such as "Active", or
                                        ' its numeric text.
                                        newValue = [Enum].Parse(Column.Field.MemberInfo.MemberType, ExcelValue)
                                    End If
                                Catch ex As Exception
                                    ' A failed conversion is logged on the row's line and the
                                    ' value stays Nothing, which the required check below then
                                    ' treats as missing.
                                    LogText.Append(String.Format("Cast failure {0} to {1} ({2})", Column.Field.Title, Column.Field.MemberInfo.MemberType.Name, If(ExcelValue IsNot Nothing, ExcelValue.ToString, "null")))
                                End Try
                            End If

                            'check required
                            If newValue Is Nothing OrElse TypeOf newValue Is DBNull OrElse (Column.Field.MemberInfo.MemberType Is GetType(String) AndAlso String.IsNullOrEmpty(CStr(newValue))) Then
                                ' A required field that is Nothing, DBNull or an empty string
                                ' stops the remaining columns and marks the row invalid.
                                If Column.Field.IsRequired Then
                                    MissingRequired = True
                                    Exit For
                                End If
                            End If

                            ' A missing optional value is not assigned, so the entity keeps its
                            ' default. An empty string still passes this check and is assigned.
                            If newValue Is Nothing OrElse newValue Is DBNull.Value Then Continue For

                            'setup value
                            Try
                                'assign value sync
                                Column.Field.MemberInfo.SetValue(newEntity, newValue)
                                ' Only required fields are written to the log, so each row's line
                                ' is identified by them.
                                If Column.Field.IsRequired Then LogText.Append(String.Format("{0}={1}, ", Column.Field.Title, newValue.ToString))
                            Catch ex As Exception

                            End Try
                        Next

                        'commit
                        Dim CommitError As Exception = Nothing
                        ' A row is committed only when every required value was found and the
                        ' entity reports no errors; otherwise it fails as "Invalid data".
                        If MissingRequired = False AndAlso newEntity.HasErrors = False Then
                            Try
                                nestedUow.CommitChanges()
                            Catch ex As Exception
                                CommitError = ex
                            End Try
                        Else
                            CommitError = New Exception("Invalid data")
                        End If
                        ' Every row counts as processed, whether it succeeded or failed.
                        Processed += 1
                        If CommitError IsNot Nothing Then
                            Failed += 1
                            LogText.AppendLine("failed, exception: " & CommitError.Message)
                        Else
                            Success += 1
                            LogText.AppendLine("success")
                        End If
                        ' Blocks the worker until the UI thread has shown the new counts.
                        Invoke(Sub()
                                   UpdateImportLabel("")
                                   lblTotal.Text = Processed.ToString & " of " & RowCount
                                   prgImport.EditValue = Processed
                                   lblSuccess.Text = Success.ToString
                                   lblFailed.Text = Failed.ToString
                               End Sub)
                    End Using

                    'commit
                    If (Processed Mod 200 = 0) Then
                        ' Runs after every 200 processed rows (200, 400, and so on), so a run of
                        ' 450 rows saves twice here and once more at the end. A failed save ends
                        ' the import, and the log text is not kept.
                        UpdateImportLabel("saving to database")
                        Try
                            LogText.AppendLine("Commiting to database")
                            NewDefaultSession.CommitChanges()
                        Catch ex As Exception
                            LogText.AppendLine("Save failed, " & ex.Message)
                            UpdateImportLabel("save failed")
                            ' Exit Sub disposes the sessions and the workbook through the
                            ' enclosing Using blocks.
                            Invoke(Sub() XtraMessageBox.Show("Import failed, error occurred: " & ex.Message))
                            Exit Sub
                        End Try
                    End If
                Next

                ' On cancel, any open transaction is rolled back and every row stamped with this
                ' run's ImportId is deleted, which removes rows already saved by the 200-row
                ' saves.
                If IsImportCancelled Then
                    'cancel by rolling back, then removing the rows of this import
                    If NewDefaultSession.InTransaction Then NewDefaultSession.RollbackTransaction()
                    ' The table and column names come from the Entity class metadata, and the
                    ' ticks value matches the one set on each entity.
                    NewDefaultSession.ExecuteNonQuery("DELETE * FROM [" & Session.This.GetClassInfo(Of Entity).TableName & "] WHERE [" & Session.This.GetClassInfo(Of Entity).GetPersistentMember(Entity.Fields.ImportId.PropertyName).MappingField & "] = " & ImportId.Ticks)
                Else
                    'save
                    Try
                        UpdateImportLabel("saving to database")
                        ' The remaining rows since the last 200-row save are written first, then
                        ' the transaction is committed.
                        NewDefaultSession.CommitChanges()
                    Catch ex As Exception
                        LogText.AppendLine("Save failed, " & ex.Message)
                        UpdateImportLabel("save failed")
                        Invoke(Sub() XtraMessageBox.Show("Import failed, error occurred: " & ex.Message))
                        Exit Sub
                    End Try

                    'commit
                    Try
                        UpdateImportLabel("commiting total transaction, this may takes several minutes")
                        NewDefaultSession.CommitTransaction()
                    Catch ex As Exception
                        LogText.AppendLine("Transaction commit failed, " & ex.Message)
                        UpdateImportLabel("transaction commit failed")
                        Invoke(Sub() XtraMessageBox.Show("Import failed, error occurred: " & ex.Message))
                        Exit Sub
                    End Try
                End If
            End Using
        End Using

        ' This status shows in the progress bar, while the continuation in ImportData moves to the
        ' result page.
        If IsImportCancelled Then
            UpdateImportLabel("import cancelled, no further rows are imported")
        Else
            UpdateImportLabel("import complete")
        End If
        ' ImportLog is set only here, on a run that was not ended early by a save error.
        ImportLog = LogText.ToString
        End Using


    End Sub

    ''' <summary>
    ''' Resets the counters, rolls back any transaction left open on the shared session, and runs
    ''' DoImport on a task. The continuation runs on the UI thread whether the task finished, ended
    ''' early or threw.
    ''' </summary>
    Private Sub ImportData()
        IsImporting = True
        Processed = 0
        Success = 0
        Failed = 0
        'discard any open transaction
        If Session.InTransaction Then Session.This.RollbackTransaction()

        'do it
        Task.Factory.StartNew(AddressOf DoImport).ContinueWith(Sub(importTask As Task)
                                                                   Invoke(Sub()
                                                                              If importTask.Exception IsNot Nothing Then
                                                                                  ' Any exception that escaped DoImport is shown in
                                                                                  ' full.
                                                                                  XtraMessageBox.Show(importTask.Exception.ToString)
                                                                              End If
                                                                              lblResultFailed.Text = Failed
                                                                              lblResultSuccess.Text = Success
                                                                              lblResultTotal.Text = Processed
                                                                              pgeImport.AllowBack = False
                                                                              pgeImport.AllowNext = True
                                                                              ' Clearing the flag here is what the wait loop in
                                                                              ' FormClosing watches for.
                                                                              IsImporting = False
                                                                              IsComplete = True
                                                                              ' The result page shows the counts even after an
                                                                              ' early stop.
                                                                              WizardControl1.SelectedPage = pgeResult
                                                                          End Sub)
                                                               End Sub)
    End Sub

    ''' <summary>
    ''' Loads the workbook only to read its sheet names into luSheets. On either failure a message
    ''' is shown and the lookup keeps its earlier list.
    ''' </summary>
    Private Sub ListSheets()
        'list sheets in the workbook
        Using sheetbook As New Workbook
        Try
            sheetbook.LoadDocument(ButtonEdit1.EditValue)
        Catch ex As Exception
            XtraMessageBox.Show("Unable to list sheets in wookbook, error occured:" & System.Environment.NewLine & System.Environment.NewLine & ex.Message)
            Exit Sub
        End Try

        Try
            luSheets.Properties.DataSource = sheetbook.Sheets.Select(Function(s) s.Name).ToList
        Catch ex As Exception
            XtraMessageBox.Show("Workbook was opened however could not list sheets, error occured:" & System.Environment.NewLine & System.Environment.NewLine & ex.Message)
            Exit Sub
        End Try
        End Using


    End Sub

    ''' <summary>
    ''' Required fields are drawn in red, matching the warning shown when leaving the mapping page.
    ''' </summary>
    Private Sub lstFields_DrawItem(sender As Object, e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lstFields.DrawItem
        If e.Item Is Nothing OrElse Not TypeOf e.Item Is DataField Then Exit Sub
        If DirectCast(e.Item, DataField).IsRequired Then
            e.Appearance.ForeColor = System.Drawing.Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Remembers where the button was pressed, so MouseMove can tell a drag from a click.
    ''' </summary>
    Private Sub lstFields_MouseDown(sender As Object, e As MouseEventArgs) Handles lstFields.MouseDown
        lstFields.Tag = e.Location
    End Sub

    ''' <summary>
    ''' A drag starts once the left button has moved beyond the system drag rectangle from the press
    ''' point. The payload is the selected DataField, which is what DragOver and DragDrop accept.
    ''' </summary>
    Private Sub lstFields_MouseMove(sender As Object, e As MouseEventArgs) Handles lstFields.MouseMove
        If e.Button <> MouseButtons.Left OrElse Not TypeOf lstFields.Tag Is Point Then Return
        Dim ptStart As Point = CType(lstFields.Tag, Point)
        ' A press at the exact point (0,0) counts as no start point.
        If ptStart.IsEmpty Then Return

        Dim ptEnd As Point = CType(lstFields.Tag, Point)
        If Math.Abs(e.X - ptEnd.X) > SystemInformation.DragSize.Width OrElse
           Math.Abs(e.Y - ptEnd.Y) > SystemInformation.DragSize.Height Then
            lstFields.DoDragDrop(lstFields.SelectedItem, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' A value of Nothing comes from picking a new file and is ignored. A real sheet enables Next
    ''' and rebuilds the mapping.
    ''' </summary>
    Private Sub luSheets_EditValueChanged(sender As Object, e As EventArgs) Handles luSheets.EditValueChanged
        If luSheets.EditValue Is Nothing Then Exit Sub
        pgeOption.AllowNext = True

        'setup columns
        SetupExcelColumns()
    End Sub

    ''' <summary>
    ''' This rebuilds columns and mapping from scratch and resets all counters, so any hand-made
    ''' mapping is lost. Header titles and the column count both come from the used range.
    ''' </summary>
    Private Sub SetupExcelColumns()
        'setup excel columns
        ExcelColumns.Clear()

        'reset vars
        Processed = 0
        Success = 0
        RowCount = 0
        Failed = 0

        'reset labels
        lblFailed.Text = "0"
        lblSuccess.Text = "0"
        lblTotal.Text = "0"
        lblResultFailed.Text = "0"
        lblResultSuccess.Text = "0"
        lblResultTotal.Text = "0"
        prgImport.EditValue = 0

        ' Safe to call here on the UI thread as well, since it works through Invoke.
        UpdateImportLabel("loading")

        'load headers
        Using book As New Workbook()
        ' The workbook is opened again here so that the headers come from the sheet as currently
        ' saved.
        book.LoadDocument(ButtonEdit1.EditValue)
        Dim sheet As Worksheet = book.Worksheets(luSheets.EditValue.ToString)
        Dim usedRange As CellRange = sheet.GetUsedRange
        ' Titles come from the top row of the used range regardless of the header check box. A
        ' used range starting at C3 with four columns reads its titles from C3 to F3.
        Dim headerRow As Row = sheet.Rows(usedRange.TopRowIndex)
        For i As Integer = 0 To usedRange.ColumnCount - 1
            ExcelColumns.Add(CType(headerRow.Item(usedRange.LeftColumnIndex + i), CellRange).Value.TextValue)
        Next
        End Using

        'setup list
        Fields.Clear()

        'get all available fields
        AvailableFields.Clear()
        Dim ClassInfo As XPClassInfo = Session.This.GetClassInfo(Of Entity)
        For Each ClientField As XPMemberInfo In ClassInfo.PersistentProperties
            'setup field
            If ClientField.HasAttribute(GetType(ImportFieldExcluded)) = False And Not (ClassInfo.KeyProperty.Name = ClientField.Name And ClassInfo.KeyProperty.IsAutoGenerate) Then
                Dim NewField As New DataField(ClientField)

                'find matching Excel field
                Dim NewImportColumn As ImportColumn = GetImportColumn(NewField)
                ' Fields with a matched column go straight into the grid; the rest wait in the
                ' available list.
                If NewImportColumn.ExcelColumn IsNot Nothing Then
                    'add to grid
                    AddImportColumn(NewImportColumn)
                Else
                    'add to available
                    AvailableFields.Add(NewField)
                End If
            End If
        Next

        'drawing
        lstFields.DataSource = AvailableFields.OrderBy(Function(item) item.Title).ToList
    End Sub


    ''' <summary>
    ''' Prepares the editors and binds the grids to the form's lists, so that later changes to
    ''' Fields and AvailableFields show without rebinding.
    ''' </summary>
    Private Sub SetupLookups()
        'setup value type lookup
        luValueType.Columns.Clear()
        luValueType.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title"))
        ' The value type choices come from ImportColumn.ValueTypeEnum.
        luValueType.DataSource = Belnorex.Helpers.EnumHelper.GetEnumList(Of ImportColumn.ValueTypeEnum)()

        'setup grid
        grdMapping.DataSource = Fields

        'setup available fields grid
        lstFields.DataSource = AvailableFields
        lstFields.SortOrder = SortOrder.Ascending

        'setup excel columns
        luExcelColumns.Columns.Clear()
        luExcelColumns.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title") With {.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending})
        luExcelColumns.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Column"))
        luExcelColumns.DataSource = ExcelColumns
        luExcelColumns.DisplayMember = NameOf(ExcelColumn.Title)
        ' The value member "This" makes a selection store the ExcelColumn object itself rather
        ' than a key.
        luExcelColumns.ValueMember = "This"
    End Sub

    ''' <summary>
    ''' Always goes through Invoke, so both the worker and the UI thread can call it. An empty
    ''' message shows the count, e.g. "{0} of 450"; any other message is shown with three trailing
    ''' dots, which the backslashes keep literal in the display format.
    ''' </summary>
    Private Sub UpdateImportLabel(Message As String)
        Invoke(Sub()
                   If String.IsNullOrEmpty(Message) Then
                       prgImport.Properties.DisplayFormat.FormatString = "{0} of " & RowCount
                   Else
                       prgImport.Properties.DisplayFormat.FormatString = Message & " \.\.\."
                   End If
               End Sub)
    End Sub


    ''' <summary>
    ''' Closing goes through FormClosing, which asks for confirmation or cancellation.
    ''' </summary>
    Private Sub WizardControl1_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.CancelClick
        Me.Close()
    End Sub

    Private Sub WizardControl1_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering the option page reloads the sheet names, and entering the import page starts the
    ''' import. The import therefore begins only after SelectedPageChanging has accepted the move.
    ''' </summary>
    Private Sub WizardControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControl1.SelectedPageChanged
        If e.Page Is pgeOption Then
            ListSheets()
        ElseIf e.Page Is pgeMapping Then

        ElseIf e.Page Is pgeImport Then
            ImportData()
        End If
    End Sub

    ''' <summary>
    ''' Going back from the result page jumps to the file page to start a new import. Going forward
    ''' from the mapping page must pass three checks in order, and any failure cancels the move.
    ''' </summary>
    Private Sub WizardControl1_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl1.SelectedPageChanging
        If e.PrevPage Is pgeResult And e.Direction = DevExpress.XtraWizard.Direction.Backward Then
            e.Page = pgeFile
        ElseIf e.PrevPage Is pgeMapping And e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            '1. if available listbox count contains IsRequired Fields, disallow
            Dim requiredInAvailable As Boolean = False
            For Each f As DataField In AvailableFields
                If f.IsRequired = True Then
                    requiredInAvailable = True
                    Exit For
                End If
            Next
            If requiredInAvailable Then
                'show message
                XtraMessageBox.Show("There are still Required Fields remaining in the Available List, all fields in RED must be imported with a value", "Cannot Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                Exit Sub
            End If

            '2. check import columns to ensure they are mapped to a Excel Column, or priovided a value
            Dim hasConstantNoValue As Boolean = False
            Dim hasNoFromExcelMapping As Boolean = False
            For Each c In Fields
                If c.ValueType = ImportColumn.ValueTypeEnum.Entered Then
                    ' An entered value counts as missing when it is Nothing or its text form is
                    ' empty.
                    If c.DefaultValue Is Nothing OrElse String.IsNullOrEmpty(CStr(c.DefaultValue)) Then
                        hasConstantNoValue = True
                        Exit For
                    End If
                ElseIf c.ValueType = ImportColumn.ValueTypeEnum.FromExcel Then
                    If c.ExcelColumn Is Nothing Then
                        hasNoFromExcelMapping = True
                        Exit For
                    End If
                End If
            Next
            If hasConstantNoValue OrElse hasNoFromExcelMapping Then
                XtraMessageBox.Show("There are fields mapped that don't have a Excel Columns or Default Value selected" & Environment.NewLine & Environment.NewLine & "Please ensure all mapped fields have a value or excel column, if you don't wish to import it, please remove it via the Right Click menu", "Cannot Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                Exit Sub
            End If

            '3. ask if they wish to start import
            Dim result = XtraMessageBox.Show("Are you sure you wish to start the import?", "Begin Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds everything from the current sheet, losing any manual mapping.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' reset the mapping
        SetupExcelColumns()
    End Sub

    Private Sub WizardControl1_Click(sender As Object, e As EventArgs) Handles WizardControl1.Click

    End Sub
End Class
End Namespace

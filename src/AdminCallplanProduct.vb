' Provides an editable admin grid of CallPlanProduct records, all held in one XPCollection that is
' loaded asynchronously from the form's Session and bound to the grid. Edits, imports and obsolete
' flags stay pending in that Session until Save commits them or Cancel discards them, and the Save
' and Cancel buttons are enabled only while the Session is in a transaction. Export writes an
' empty workbook template with a marker property and eight headers. Import checks that marker and
' the sheet name, then adds one new product to the collection for each filled row.
Imports pririVel.Core
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports pririVel.Data
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports System.Collections.Generic
Imports Belnorex.Extensions
Imports DevExpress.Xpo.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraSplashScreen
Imports Belnorex.Data.Objects

Public Class AdminCallplanProduct

#Region " Component designer code "

	''' <summary>
	''' Runs whenever the Session's transaction state changes, so Save and Cancel are enabled only
	''' while uncommitted changes can exist.
	''' </summary>
	Protected Overrides Sub OnTransactionStateChanged()
		MyBase.OnTransactionStateChanged()
		Me.btnSave.Enabled = Session.InTransaction
		Me.btnCancel.Enabled = Session.InTransaction
	End Sub
	Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' The form disposes its Session together with itself.
	''' </summary>
	Private Sub AdminGeneric_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
		If Not Session Is Nothing Then
			Session.Dispose()
		End If
	End Sub
#End Region


	''' <summary>
	''' Columns are bound after the reload has started; the designer is skipped because it has no
	''' live Session to query.
	''' </summary>
	Private Sub AdminGeneric_Load(sender As Object, e As EventArgs) Handles Me.Load
		If Not Me.DesignMode Then

			ReloadCollection()
			Me.colPlanType.Bind("PlanType")
			Me.colPlanTitle.Bind("Title")
			Me.colPlanName.Bind("PlanName")
			Me.colPlanDescription.Bind("Description")
			Me.colPlanPeriod.Bind("PlanPeriod")
			Me.colRepGp.Bind("RepGrossProfit")
			Me.colRevenue.Bind("TotalRevenue")
			Me.colObsolete.Bind("IsObsolete")
			Me.colObsoleteOn.Bind("ObsoleteOn")
			Me.colCreatedOn.Bind("CreatedOn")
			Me.colCreatedBy.Bind("CreatedByFullName")
			Me.colImportRef.Bind("ImportRef")
		End If
	End Sub

	Private fCollection As XPCollection
	''' <summary>
	''' Rebuilds the grid's data source; it runs on load and on every toggle of the show-obsolete
	''' button.
	''' </summary>
	Private Sub ReloadCollection()

		' The grid is detached before the old collection is disposed, so it never reads from a
		' disposed source.
		Me.grdAdmin.DataSource = Nothing

		If Not fCollection Is Nothing Then
			fCollection.Dispose()
		End If

		Me.grdAdmin.Hide()
		Me.BelnorexLoading1.Start()

		' The show-obsolete button's checked state is passed into the query.
		fCollection = Me.Session.GetCollection(GetType(CallPlanProduct), Nothing, Me.btnShowObsolete.Checked, Nothing, False, False)
		' Once loading ends, with or without an error, the callback restores the grid and stops
		' the loading indicator; a failure is only reported.
		fCollection.LoadAsync(Sub(results As ICollection(), ex As Exception)
								  Me.grdAdmin.Show()
								  Me.BelnorexLoading1.Stop()
								  If ex IsNot Nothing Then
									  XtraMessageBox.Show("On Load Error: " + ex.Message)
								  End If
							  End Sub)
		' The grid is bound straight away, and its rows fill in when the asynchronous load
		' completes.
		Me.grdAdmin.DataSource = fCollection

		Me.grdvAdmin.BestFitColumns()

	End Sub

	''' <summary>
	''' The inner Try reports commit errors and always closes the wait form; the outer Try catches
	''' failures in showing the wait form itself.
	''' </summary>
	Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
		Try
			SplashScreenManager.ShowForm(GetType(frmWaitProgress))
			SplashScreenManager.Default.SetWaitFormCaption("Saving...")
			Try
				Session.CommitChanges()
			Catch ex As Exception
				XtraMessageBox.Show("On Save Error: " + ex.Message)
			Finally
				SplashScreenManager.CloseForm(False)
			End Try
		Catch ex As Exception
			XtraMessageBox.Show("On Save Error: " + ex.Message)
		End Try
	End Sub

	Private Sub btnCancel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
		' New objects are collected into a separate list first, so that fCollection is not
		' enumerated while deletions change it.
		Dim col As New List(Of BaseObject)
		For Each obj As Belnorex.Data.Objects.BaseObject In Me.fCollection
			If obj.IsNew Then col.Add(obj)
		Next

		While Not col.Count = 0
			Dim u = col(0)
			col.Remove(u)
			u.Delete(False)
		End While

		' After new objects are deleted, edited existing objects are reverted to their stored
		' values.
		Me.Session.ReloadChangedObjects()
	End Sub


	''' <summary>
	''' Any cell holding a Color gets a colour editor, set on the whole column so later cells reuse
	''' the same editor.
	''' </summary>
	Private Sub grdvAdmin_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles grdvAdmin.CustomRowCellEdit
		If Not e.CellValue Is Nothing AndAlso TypeOf e.CellValue Is Color Then
			If e.Column.ColumnEdit Is Nothing OrElse Not TypeOf e.Column.ColumnEdit Is RepositoryItemColorEdit Then
				e.Column.ColumnEdit = New RepositoryItemColorEdit()
				e.RepositoryItem = e.Column.ColumnEdit
			End If
		End If
	End Sub


	Private Sub btnImport_ItemClick(sender As Object, e As ItemClickEventArgs)

	End Sub

	''' <summary>
	''' DataRowCount counts only the rows that pass the current filter, so only the listed records
	''' are flagged, and they stay unsaved until Save.
	''' </summary>
	Private Sub btnObsoleteVisible_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnObsoleteVisible.ItemClick


		Dim dlgArgs As New XtraMessageBoxArgs()
		dlgArgs.Caption = "Mark all records as obsolete"
		dlgArgs.Text = "This will mark all currently listed records as obsolete." +
			Environment.NewLine + Environment.NewLine +
			"PLEASE MAKE SURE THE RECORDS ARE FILTERED TO EXACTLY WHAT YOU WANT TO OBSOLETE BEFORE PROCEEDING" +
			Environment.NewLine + Environment.NewLine +
			"Are you sure you wish to mark ALL currently listed records as obsolete?"

		dlgArgs.Icon = SystemIcons.Warning
		dlgArgs.MessageBeepSound = MessageBeepSound.Exclamation
		dlgArgs.Buttons = New DialogResult() {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
		If XtraMessageBox.Show(dlgArgs) = DialogResult.Yes Then

			' BeginSort and EndSort suspend re-sorting, so flagged rows keep their indices while
			' the loop walks them.
			Me.grdvAdmin.BeginSort()
			For ndx = 0 To Me.grdvAdmin.DataRowCount - 1
				If Me.grdvAdmin.IsDataRow(ndx) Then
					Dim p = TryCast(Me.grdvAdmin.GetRow(ndx), CallPlanProduct)
					p.IsObsolete = True
				End If
			Next
			Me.grdvAdmin.EndSort()

		End If

	End Sub

	''' <summary>
	''' Builds the import template: headers in row 0, columns 0 to 7, in the same order the import
	''' reads them.
	''' </summary>
	Private Sub BarButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem3.ItemClick
		Dim wb As Workbook = New Workbook()
		wb.Worksheets(0).Name = "Import"

		' The import rejects any file that lacks this custom property value or whose first sheet
		' is not named "Import".
		wb.DocumentProperties.Custom("ImportType") = "BMS"

		Dim dataSheet As Worksheet = wb.Worksheets(0)

		dataSheet(0, 0).Value = "PlanType"
		dataSheet(0, 1).Value = "PlanName"
		dataSheet(0, 2).Value = "PlanTitle"
		dataSheet(0, 3).Value = "PlanDescription"
		dataSheet(0, 4).Value = "PlanPeriod"

		dataSheet(0, 5).Value = "Revenue"
		dataSheet(0, 6).Value = "BaseGP"
		dataSheet(0, 7).Value = "ImportRef"

		Dim colNdx As Integer = 0
		' Auto-fits columns 0 through 7, one for each header.
		Do
			dataSheet.Columns(colNdx).AutoFit()
			colNdx += 1
		Loop While colNdx <= 7

		Using dlg As New SaveFileDialog()
			dlg.Title = "Save import file template"
			dlg.Filter = "Excel Workbook|*.xlsx"
			dlg.DefaultExt = "xlsx"
			dlg.AddExtension = True
			If dlg.ShowDialog() = DialogResult.OK Then
				Try
					wb.SaveDocument(dlg.FileName, DevExpress.Spreadsheet.DocumentFormat.Xlsx)
				Catch ex As Exception
					XtraMessageBox.Show("Error Occured: " & ex.ToSummaryMessage)
				End Try
			End If
		End Using

	End Sub

	Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
		Using dlg As New OpenFileDialog
			dlg.Title = "Select file to import"
			dlg.Filter = "Excel Workbook|*.xlsx"
			If dlg.ShowDialog = DialogResult.OK Then

				' If LoadDocument returns False, nothing further happens.
				Dim wb As New Workbook
				Dim loadedOk = wb.LoadDocument(dlg.FileName)
				If loadedOk Then

					'check if correct file
					If Not wb.DocumentProperties.Custom.Names.Contains("ImportType") OrElse
									  Not wb.DocumentProperties.Custom("ImportType") = "BMS" OrElse
									  wb.Worksheets.Count = 0 OrElse
									  wb.Worksheets(0).Name <> "Import" Then
						XtraMessageBox.Show("Not a valid import sheet, ensure you have used the sheet as exported from BMS, do not change the workbook properties or sheet name")
						Exit Sub
					End If

					Dim dataSheet As Worksheet = wb.Worksheets(0)
					Dim usedRange = dataSheet.GetUsedRange()

					SplashScreenManager.ShowForm(GetType(frmWaitProgress))
					SplashScreenManager.Default.SetWaitFormCaption("Importing")
					SplashScreenManager.Default.SendCommand(frmWaitProgress.WaitFormCommand.ProgressMaxSize, usedRange.RowCount)

					Try

						' Starting one row below the top skips the header row, and only rows with
						' a non-empty column 2 (Title) produce a product.
						For i = usedRange.TopRowIndex + 1 To usedRange.RowCount - 1

							SplashScreenManager.Default.SendCommand(frmWaitProgress.WaitFormCommand.ProgressValue, i)
							If Not String.IsNullOrEmpty(dataSheet(i, 2).Value.ToString) Then

								Dim smp As New CallPlanProduct(Me.Session)

								For r As Integer = 0 To 7
									' Each cell is read both as text and as a number; columns 0 to
									' 3 and 7 use the text, columns 4 to 6 use the number, so a
									' cell holding 12 in column 4 sets PlanPeriod to 12.
									Dim val As String = dataSheet(i, r).Value.TextValue
									Dim nval As Double = dataSheet(i, r).Value.NumericValue
									Select Case r
										Case 0
											smp.PlanType = val
										Case 1
											smp.PlanName = val
										Case 2
											smp.Title = val
										Case 3
											smp.Description = val
										Case 4
											smp.PlanPeriod = nval
										Case 5
											smp.TotalRevenue = nval
										Case 6
											smp.RepGrossProfit = nval
										Case 7
											smp.ImportRef = val
									End Select
								Next

								' Adding the product to the bound collection shows it in the grid,
								' but it is stored only when Save commits the Session.
								Me.fCollection.Add(smp)

							End If

						Next
					Catch ex As Exception
						XtraMessageBox.Show("Error Occurred: " & ex.ToFullMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
					Finally
						SplashScreenManager.CloseForm(False)
					End Try

				End If

			End If
		End Using
	End Sub

	''' <summary>
	''' Re-queries so obsolete records are included or dropped according to the new toggle state.
	''' </summary>
	Private Sub btnShowObsolete_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles btnShowObsolete.CheckedChanged
		ReloadCollection()
	End Sub

End Class

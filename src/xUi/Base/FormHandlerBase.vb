Imports System.Reflection
Imports System.Threading
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Namespace xUi

	''' <summary>Opens the program's windows: detail forms of records, monitors of record types and any
	''' other form, reusing an open one where the caller asks. The program registers one (FormHandler).</summary>
	Public MustInherit Class FormHandlerBase

		Public Enum OpenFormType
			Undefined
			Normal
			Modal
			ShowDialog
			MDIChild
			NewInstance
			OpenNewForm
		End Enum

		Public MustOverride Sub ErrorOccured(Message As String, Ex As Exception)
		Public MustOverride Function GetPRITETROServer() As IBmsClientPritetro
		Public MustOverride Function GetFileServer() As IBmsClientIo
		''' <summary>The detail form type of a record type (a form type passes through; Nothing if none).</summary>
		Public MustOverride Function GetAssociatedDetailForm(OpenType As Type) As Type
		Public MustOverride Function GetAssociatedMonitorForm(DataType As Type) As Type
		Public MustOverride Sub EnsureMapVisible()
		''' <summary>Shows a created form (as MDI child or dialog).</summary>
		Public MustOverride Sub OpenForm(Form As Form, OpenMode As OpenFormType)
		Public MustOverride ReadOnly Property OpenForms As IEnumerable(Of Form)
		Public MustOverride Sub OpenReport(Report As ReportInfo, Criteria As CriteriaOperator)

		''' <summary>Recent-record menus by record type.</summary>
		Public ReadOnly Property RecentItemHandlers As New Dictionary(Of Type, RecentItemHandler)

		''' <summary>The main window's map.</summary>
		Public ReadOnly Property Map As Mapping.BelnorexMapControl

		Public Sub SetMap(map As Mapping.BelnorexMapControl)
			_Map = map
		End Sub

#Region "Detail forms"
		Public Function OpenDetailForm(Of T As BaseObject)() As Form
			Return OpenDetailForm(GetType(T), Nothing, Nothing)
		End Function

		Public Function OpenDetailForm(Of T As BaseObject)(actions As FormActionCollection) As Form
			Return OpenDetailForm(GetType(T), Nothing, actions)
		End Function

		''' <summary>Opens the record with key id (or the record itself; Nothing: a new record) of type T.</summary>
		Public Function OpenDetailForm(Of T As BaseObject)(id As Object, Optional actions As FormActionCollection = Nothing) As Form
			Return OpenDetailForm(GetType(T), id, actions)
		End Function

		''' <summary>Opens the detail form of recordType for id; an open form of the same record is
		''' brought to the front instead.</summary>
		Public Function OpenDetailForm(recordType As Type, id As Object, actions As FormActionCollection) As Form
			Try
				Dim formType = GetAssociatedDetailForm(recordType)
				If formType Is Nothing Then Throw New InvalidOperationException($"No detail form is set up for {recordType.Name}.")
				Dim key = If(TypeOf id Is BaseObject, CObj(CType(id, BaseObject).ID), id)
				If key IsNot Nothing AndAlso Not (TypeOf id Is BaseObject AndAlso CType(id, BaseObject).IsNew) Then
					Dim existing = TryCast(FindDetailForm(recordType, key), Form)
					If existing IsNot Nothing Then
						existing.Activate()
						Return existing
					End If
				End If
				Dim form = CType(Activator.CreateInstance(formType, {id, actions}), Form)
				OpenForm(form, OpenFormType.MDIChild)
				Return form
			Catch ex As Exception
				ErrorOccured("The record could not be opened.", If(TryCast(ex, TargetInvocationException)?.InnerException, ex))
				Return Nothing
			End Try
		End Function

		''' <summary>The open detail form showing the T record with key id, or Nothing.</summary>
		Public Function FindDetailForm(Of T As BaseObject)(id As Object) As IDetailForm
			Return FindDetailForm(GetType(T), id)
		End Function

		Public Function FindDetailForm(recordType As Type, id As Object) As IDetailForm
			If id Is Nothing Then Return Nothing
			Return OpenForms.OfType(Of IDetailForm)().FirstOrDefault(Function(f) f.DetailItem IsNot Nothing AndAlso recordType.IsAssignableFrom(f.DetailItemType()) AndAlso
				Not f.DetailItem.IsNew AndAlso Equals(CObj(f.DetailItem.ID), Convert.ChangeType(id, GetType(Integer))))
		End Function

		''' <summary>Edits a record of another form's session in a dialog over that form.</summary>
		Public Sub OpenNestedDetailForm(item As BaseObject, parentForm As Form)
			Dim formType = GetAssociatedDetailForm(item.GetType())
			If formType Is Nothing Then Return
			Using form = CType(Activator.CreateInstance(formType, {item}), Form)
				form.StartPosition = FormStartPosition.CenterParent
				form.ShowDialog(parentForm)
			End Using
		End Sub
#End Region

#Region "Other forms"
		''' <summary>Opens the monitor of record type T (an open one is brought to the front).</summary>
		Public Function OpenMonitor(Of T)() As Form
			Dim formType = GetAssociatedMonitorForm(GetType(T))
			If formType Is Nothing Then Return Nothing
			Dim existing = OpenForms.FirstOrDefault(Function(f) f.GetType() Is formType)
			If existing IsNot Nothing Then
				existing.Activate()
				Return existing
			End If
			Dim form = CType(Activator.CreateInstance(formType), Form)
			OpenForm(form, OpenFormType.MDIChild)
			Return form
		End Function

		''' <summary>Opens a form of type TForm built with args; with focusExisting an open one (matching
		''' match, if given) is brought to the front instead, unless openType asks for a new instance.</summary>
		Public Function OpenForm(Of TForm As Form)(focusExisting As Boolean, match As Func(Of TForm, Boolean), openType As OpenFormType, arg As Object, ParamArray moreArgs() As Object) As TForm
			Return OpenForm(focusExisting, match, openType, {arg}.Concat(moreArgs).ToArray())
		End Function

		Public Function OpenForm(Of TForm As Form)(Optional focusExisting As Boolean = True, Optional match As Func(Of TForm, Boolean) = Nothing, Optional openType As OpenFormType = OpenFormType.Undefined, Optional args As Object() = Nothing) As TForm
			If focusExisting AndAlso openType <> OpenFormType.NewInstance AndAlso openType <> OpenFormType.OpenNewForm Then
				Dim existing = OpenForms.OfType(Of TForm)().FirstOrDefault(Function(f) match Is Nothing OrElse match(f))
				If existing IsNot Nothing Then
					existing.Activate()
					Return existing
				End If
			End If
			Try
				Dim form = CType(Activator.CreateInstance(GetType(TForm), If(args, {})), TForm)
				' A form that closed itself while it was built (e.g. a setting it needs is missing) is not shown.
				If form.IsDisposed Then Return Nothing
				OpenForm(form, If(openType = OpenFormType.Undefined, OpenFormType.MDIChild, openType))
				Return form
			Catch ex As Exception
				ErrorOccured("The window could not be opened.", If(TryCast(ex, TargetInvocationException)?.InnerException, ex))
				Return Nothing
			End Try
		End Function
#End Region

	End Class

	''' <summary>The registered form handler.</summary>
	Public NotInheritable Class DefaultFormHandler
		Private Sub New()
		End Sub

		Public Shared ReadOnly Property Handler As FormHandlerBase

		Public Shared Sub RegisterHandler(handler As FormHandlerBase)
			_Handler = handler
		End Sub
	End Class

	''' <summary>The open windows of the program.</summary>
	Public Class BMSFormsCollection
		Inherits List(Of Form)
	End Class

	''' <summary>A "recent items" list under a menu header: the records of a type the user changed last, newest
	''' first, as items following the header in each menu that shows it (the header hides while the list is empty).</summary>
	Public Class RecentItemHandler
		Private Const MaxItems As Integer = 10
		Private ReadOnly fType As Type
		Private ReadOnly fHeader As BarHeaderItem
		Private ReadOnly fButtons As New List(Of BarButtonItem)
		Private ReadOnly fContext As SynchronizationContext

		Public Sub New(recordType As Type, header As BarHeaderItem)
			fType = recordType
			fHeader = header
			fContext = If(SynchronizationContext.Current, New SynchronizationContext())
			ReloadRecentItems().DoNotAwait()
		End Sub

		''' <summary>Reads the list again (off the UI thread) and rebuilds the menu.</summary>
		Public Function ReloadRecentItems() As Task
			Return Task.Run(Sub()
								Dim items As New List(Of KeyValuePair(Of Integer, String))
								Using session = Data.DataModule.CreateSession()
									Dim display = LookupSetup.DisplayMemberOf(fType)
									Dim view As New XPView(session, fType) With {.Criteria = New BinaryOperator("LastModifiedBy", session.UserId)}
									view.AddProperty("ID", "ID")
									view.AddProperty(display, display)
									view.Sorting.Add(New SortProperty("LastModifiedOn", DevExpress.Xpo.DB.SortingDirection.Descending))
									For Each r As ViewRecord In view.Cast(Of ViewRecord).Take(MaxItems)
										items.Add(New KeyValuePair(Of Integer, String)(CInt(r("ID")), $"{r("ID")} {UiObjectHelper.DisplayText(r(display))}"))
									Next
								End Using
								fContext.Send(Sub(state) Fill(items), Nothing)
							End Sub)
		End Function

		Private Sub Fill(items As List(Of KeyValuePair(Of Integer, String)))
			For Each b In fButtons
				b.Dispose()
			Next
			fButtons.Clear()
			For Each kv In items
				Dim id = kv.Key
				Dim button As New BarButtonItem(fHeader.Manager, kv.Value)
				AddHandler button.ItemClick, Sub() DefaultFormHandler.Handler.OpenDetailForm(fType, id, Nothing)
				fButtons.Add(button)
			Next
			If fHeader.Manager IsNot Nothing Then
				For Each menu In fHeader.Manager.Items.OfType(Of BarSubItem)().Where(Function(m) m.ItemLinks.Any(Function(l) l.Item Is fHeader)).ToList()
					Dim index = menu.ItemLinks.IndexOf(menu.ItemLinks.First(Function(l) l.Item Is fHeader))
					For Each b In fButtons
						index += 1
						menu.ItemLinks.Insert(index, b)
					Next
				Next
			End If
			fHeader.Visibility = If(fButtons.Count > 0, BarItemVisibility.Always, BarItemVisibility.Never)
		End Sub
	End Class

End Namespace

' Lists Project records in a monitor grid with a fixed default column set, and adds two submenus
' to the base class's add-column menu. The Sales submenu offers one column per numeric, public,
' persistent, non-aliased, browsable, non-reference member of Sale, summed across the project's
' sales. The Tasks submenu has one child per ItemField; each child offers Done, Value and Count
' columns computed over the project's tasks of that type. Each submenu fills itself on first open
' and then sets IsLoaded, so reopening it does not add its items again. Every generated button
' sends its click to GridCustomisation.AddColumn, which receives the button's Field, Name and
' captions.
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Imports Belnorex.Resources
Imports DevExpress.Data
Imports DevExpress.Data.Helpers
Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.Metadata
Imports System.ComponentModel
Public Class frmProjectMonitor
    Inherits BaseMonitor

    Private mnuAddTaskColumn As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)

    ''' <summary>
    ''' Identifies Project as the persistent type this monitor shows.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Data.Objects.Project)
    End Function

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Set after InitializeComponent, so designer initialisation has already run when the
        ' Project colour, lightened by 50, is applied.
        HeaderColor = Colors.Project.Lighter(50)

    End Sub

    ''' <summary>
    ''' Columns are added in this order, and each path such as PrimarySale.Client.CIDN walks
    ''' references from the Project to a related object's member.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()

        Me.GridCustomisation.AddColumn(Project.Fields.ID)
        Me.GridCustomisation.AddColumn(Project.Fields.Title)
        Me.GridCustomisation.AddColumn(Project.Fields.PrimarySale.ID)
        Me.GridCustomisation.AddColumn(Project.Fields.PrimaryDealer.TradingName)
        Me.GridCustomisation.AddColumn(Project.Fields.AssignedProjectManager.Fullname)
        Me.GridCustomisation.AddColumn(Project.Fields.TaskCompletedStatus)
        Me.GridCustomisation.AddColumn(Project.Fields.PrimarySale.Client.CIDN)
        Me.GridCustomisation.AddColumn(Project.Fields.PrimarySale.MaximReference)
        Me.GridCustomisation.AddColumn(Project.Fields.PrimarySale.OrderNumber)
    End Sub

    ''' <summary>
    ''' Builds on whatever the base class supplies and appends the Sales and Tasks submenus in that
    ''' order. Their contents are not built here; each submenu's GetItemData handler builds them
    ''' when it is opened.
    ''' </summary>
    Protected Overrides Function CustomAddColumnMenuItems() As List(Of DevExpress.XtraBars.BarItem)
        Dim items = MyBase.CustomAddColumnMenuItems
        ' Guards against the base returning Nothing, so the Add calls below always have a list.
        If items Is Nothing Then items = New List(Of DevExpress.XtraBars.BarItem)
        Dim salesMenuItem As IColumnInfo = New ViewBarSubItem
        ' Runs when the Sales submenu is opened; the IsLoaded check limits the metadata scan to
        ' the first opening.
        AddHandler CType(salesMenuItem, ViewBarSubItem).GetItemData, Sub(_sender, _e)
                                                                         Dim menu = CType(_sender, ViewBarSubItem)
                                                                         If Not menu.IsLoaded Then
                                                                             ' Reads Sale's member metadata through the session's
                                                                             ' class info rather than from live records.
                                                                             Dim salesFields = Me.Session.GetClassInfo(GetType(Sale)).Members
                                                                             Dim menuItems As New List(Of DevExpress.XtraBars.BarItem)
                                                                             For Each item In salesFields
                                                                                 ' Or evaluates every condition; a member is skipped
                                                                                 ' if it is non-numeric, non-public, non-persistent
                                                                                 ' or aliased. For example, a public persistent
                                                                                 ' numeric member passes, while a string member is
                                                                                 ' skipped.
                                                                                 If (Not IsNumericType(item.MemberType)) Or
                                                                                 Not item.IsPublic Or
                                                                                 Not item.IsPersistent Or
                                                                                 item.IsAliased Then Continue For
                                                                                 ' Only an explicit Browsable(False) hides a member;
                                                                                 ' members without the attribute stay listed.
                                                                                 Dim browsableAttributeInfo = TryCast(item.FindAttributeInfo(GetType(BrowsableAttribute)), BrowsableAttribute)
                                                                                 If browsableAttributeInfo IsNot Nothing Then
                                                                                     If Not browsableAttributeInfo.Browsable Then
                                                                                         Continue For
                                                                                     End If
                                                                                 End If

                                                                                 ' Reference members get no button, so only plain
                                                                                 ' values reach the aggregate below.
                                                                                 If item.ReferenceType Is Nothing Then
                                                                                     Dim menuItem As IColumnInfo = New ViewBarButtonItem
                                                                                     AddHandler CType(menuItem, ViewBarButtonItem).ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                     ' Uses DisplayName when set, otherwise the member
                                                                                     ' Name, then splits it on Pascal-case boundaries for
                                                                                     ' the menu text.
                                                                                     menuItem.Caption = SplitStringHelper.SplitPascalCaseString(If(String.IsNullOrEmpty(item.DisplayName), item.Name, item.DisplayName))
                                                                                     menuItem.Name = item.Name
                                                                                     menuItem.ParentItem = menu
                                                                                     ' Marks the Field as an expression for AddColumn
                                                                                     ' rather than a plain property path.
                                                                                     menuItem.IsOperatorField = True
                                                                                     ' Builds a criteria expression that sums the member
                                                                                     ' over the project's Sales collection; a member
                                                                                     ' named Amount gives Sales[].Sum(Amount).
                                                                                     menuItem.Field = $"Sales[].Sum({item.Name})"
                                                                                     ' The grid column caption is the menu caption with
                                                                                     ' underscores turned into spaces.
                                                                                     menuItem.ColumnCaption = menuItem.Caption.Replace("_", " ")
                                                                                     menuItems.Add(CType(menuItem, DevExpress.XtraBars.BarItem))
                                                                                 End If
                                                                             Next
                                                                             ' Sorting by caption after the loop makes the menu
                                                                             ' order independent of the order of the metadata
                                                                             ' members.
                                                                             menuItems.Sort(Function(x, y) x.Caption.CompareTo(y.Caption))
                                                                             menu.AddItems(menuItems.ToArray)
                                                                             ' Setting IsLoaded here prevents a second opening
                                                                             ' from appending duplicate buttons.
                                                                             menu.IsLoaded = True
                                                                         End If
                                                                     End Sub
        salesMenuItem.Caption = "Sales"
        salesMenuItem.Name = "Sales"
        items.Add(CType(salesMenuItem, DevExpress.XtraBars.BarItem))

        Dim tasksMenuItem As IColumnInfo = New ViewBarSubItem
        ' Runs when the Tasks submenu is opened and builds one child submenu per ItemField on the
        ' first opening only.
        AddHandler CType(tasksMenuItem, ViewBarSubItem).GetItemData, Sub(_sender, _e)
                                                                         Dim menu = CType(_sender, ViewBarSubItem)
                                                                         If Not menu.IsLoaded Then
                                                                             ' Loads every non-deleted ItemField, with no filter,
                                                                             ' ordered by Title ascending, so the child submenus
                                                                             ' appear alphabetically.
                                                                             Dim itemFields = Session.GetCollection(Of ItemField)(Nothing, False, New SortProperty("Title", SortingDirection.Ascending))
                                                                             Dim itemMenuItems As New List(Of ViewBarSubItem)
                                                                             For Each itemField In itemFields
                                                                                 Dim itemMenu As New ViewBarSubItem
                                                                                 itemMenu.Caption = itemField.Title
                                                                                 ' Each child submenu gets its own handler closing
                                                                                 ' over the current itemField, so its buttons use
                                                                                 ' that field's ID and Title.
                                                                                 AddHandler itemMenu.GetItemData, Sub(o, a)
                                                                                                                      Dim itemMenuItem = CType(o, ViewBarSubItem)
                                                                                                                      ' All three buttons are created on every opening,
                                                                                                                      ' but they are only attached when the child has not
                                                                                                                      ' yet loaded.
                                                                                                                      Dim itemMenuValueItem As New ViewBarButtonItem
                                                                                                                      itemMenuValueItem.Caption = "Value"
                                                                                                                      itemMenuValueItem.ColumnCaption = itemField.Title & " Value"
                                                                                                                      ' Spaces are stripped from the name; a title Site
                                                                                                                      ' Visit gives SiteVisitValue.
                                                                                                                      itemMenuValueItem.Name = itemField.Title.Replace(" ", "") & "Value"
                                                                                                                      itemMenuValueItem.IsOperatorField = True
                                                                                                                      ' Filters the project's Tasks to those whose
                                                                                                                      ' TaskType equals this ItemField's ID and takes the
                                                                                                                      ' smallest Value; ID 7 gives Tasks[TaskType ==
                                                                                                                      ' 7].Min(Value).
                                                                                                                      itemMenuValueItem.Field = $"Tasks[TaskType == {itemField.ID}].Min(Value)"
                                                                                                                      AddHandler itemMenuValueItem.ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                                                      Dim itemMenuCountItem As New ViewBarButtonItem
                                                                                                                      itemMenuCountItem.Caption = "Count"
                                                                                                                      itemMenuCountItem.ColumnCaption = itemField.Title & " Count"
                                                                                                                      itemMenuCountItem.Name = itemField.Title.Replace(" ", "") & "Count"
                                                                                                                      itemMenuCountItem.IsOperatorField = True
                                                                                                                      ' Counts the project's tasks of this type.
                                                                                                                      itemMenuCountItem.Field = $"Tasks[TaskType == {itemField.ID}].Count()"
                                                                                                                      AddHandler itemMenuCountItem.ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                                                      Dim itemMenuIsCompleted As New ViewBarButtonItem
                                                                                                                      itemMenuIsCompleted.Caption = "Done"
                                                                                                                      itemMenuIsCompleted.ColumnCaption = itemField.Title & " Done"
                                                                                                                      itemMenuIsCompleted.Name = itemField.Title.Replace(" ", "") & "Done"
                                                                                                                      itemMenuIsCompleted.IsOperatorField = True
                                                                                                                      ' Takes the minimum IsCompletedString over the
                                                                                                                      ' matching tasks, so the column shows a single value
                                                                                                                      ' even when a project has several tasks of this
                                                                                                                      ' type.
                                                                                                                      itemMenuIsCompleted.Field = $"Tasks[TaskType == {itemField.ID}].Min(IsCompletedString)"
                                                                                                                      AddHandler itemMenuIsCompleted.ItemClick, AddressOf GridCustomisation.AddColumn

                                                                                                                      ' IsLoaded is read and set late-bound through o,
                                                                                                                      ' which is the same object as itemMenuItem. Items
                                                                                                                      ' are added in Done, Value, Count order.
                                                                                                                      If Not o.IsLoaded Then
                                                                                                                          itemMenuItem.AddItem(itemMenuIsCompleted)
                                                                                                                          itemMenuItem.AddItem(itemMenuValueItem)
                                                                                                                          itemMenuItem.AddItem(itemMenuCountItem)
                                                                                                                          o.IsLoaded = True
                                                                                                                      End If

                                                                                                                  End Sub
                                                                                 itemMenuItems.Add(itemMenu)

                                                                             Next
                                                                             ' Attaches the child submenus in the Title order
                                                                             ' from the query, then sets IsLoaded so later
                                                                             ' openings skip the query.
                                                                             CType(menu, DevExpress.XtraBars.BarSubItem).AddItems(itemMenuItems.ToArray)
                                                                             menu.IsLoaded = True

                                                                         End If
                                                                     End Sub
        ' Caption and Name are set once, while the handler stays attached to fill the submenu
        ' later.
        tasksMenuItem.Caption = "Tasks"
        tasksMenuItem.Name = "Tasks"
        items.Add(CType(tasksMenuItem, DevExpress.XtraBars.BarItem))
        Return items
    End Function

    Private Sub frmProjectMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class

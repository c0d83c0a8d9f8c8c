Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Svg
Imports DevExpress.Xpo
Imports Belnorex.Actions
Imports Belnorex.Security

Namespace xUi

	''' <summary>Root of every BMS window: owns the data session, the header (title, colour, icon) and
	''' the actions the form was opened with.</summary>
	Public Class BaseForm
		Inherits DevExpress.XtraEditors.XtraForm

		Public Enum FormCategory
			Main
			[New]
			Administration
			Calendar
			Client
			Code
			Iteration
			Monitor
			Sale_Monitor
			Vendor
		End Enum

		Private Shared fShowHeader As Boolean = True
		Private fSession As Data.BelnorexSession
		Private fOwnsSession As Boolean
		Private fOpenActions As FormActionCollection
		Private ReadOnly fHeader As HeaderPanel

		Public Sub New()
			Me.New(Nothing)
		End Sub

		Public Sub New(openActions As FormActionCollection)
			fOpenActions = If(openActions, New FormActionCollection)
			fHeader = New HeaderPanel(Me) With {.Dock = DockStyle.Top, .Visible = fShowHeader}
			Controls.Add(fHeader)
		End Sub

#Region "Header"
		''' <summary>Shows or hides the coloured header on every open form; a change is kept in the user's settings.</summary>
		Public Shared Property ShowHeader As Boolean
			Get
				Return fShowHeader
			End Get
			Set(value As Boolean)
				If value <> fShowHeader Then
					Using session = Data.DataModule.CreateSession()
						session.GetCurrentUser().Settings.ShowHeader = value
						session.CommitChanges()
					End Using
				End If
				fShowHeader = value
				For Each f In Application.OpenForms.OfType(Of BaseForm)().ToList()
					f.fHeader.Visible = value
				Next
			End Set
		End Property

		Public Property Category As FormCategory = FormCategory.Main

		Private fHeaderColor As Color = Resources.Colors.General
		Public Property HeaderColor As Color
			Get
				Return fHeaderColor
			End Get
			Set(value As Color)
				fHeaderColor = value
				UpdateHeader()
			End Set
		End Property

		Private fHeaderTitle, fHeaderDetailTitle, fHeaderID, fHeaderContactName, fHeaderContactPhone As String
		Public Property HeaderTitle As String
			Get
				Return fHeaderTitle
			End Get
			Set(value As String)
				fHeaderTitle = value
				UpdateHeader()
			End Set
		End Property
		Public Property HeaderDetailTitle As String
			Get
				Return fHeaderDetailTitle
			End Get
			Set(value As String)
				fHeaderDetailTitle = value
				UpdateHeader()
			End Set
		End Property
		Public Property HeaderID As String
			Get
				Return fHeaderID
			End Get
			Set(value As String)
				fHeaderID = value
				UpdateHeader()
			End Set
		End Property
		Public Property HeaderContactName As String
			Get
				Return fHeaderContactName
			End Get
			Set(value As String)
				fHeaderContactName = value
				UpdateHeader()
			End Set
		End Property
		Public Property HeaderContactPhone As String
			Get
				Return fHeaderContactPhone
			End Get
			Set(value As String)
				fHeaderContactPhone = value
				UpdateHeader()
			End Set
		End Property

		''' <summary>Put before the title in the window caption (the short one for tabs).</summary>
		Public Property TitlePrefix As String
		Public Property TitlePrefixShort As String

		Private fIconPNG As Image
		Public Property IconPNG As Image
			Get
				Return fIconPNG
			End Get
			Set(value As Image)
				fIconPNG = value
				UpdateHeader()
			End Set
		End Property
		Public Property IconSvg As SvgImage

		''' <summary>The form's background picture, kept apart so skins don't paint over it.</summary>
		Public Property BackgroundImageStore As Image
			Get
				Return BackgroundImage
			End Get
			Set(value As Image)
				BackgroundImage = value
			End Set
		End Property
		Public Property BackgroundImageLayoutStore As ImageLayout
			Get
				Return BackgroundImageLayout
			End Get
			Set(value As ImageLayout)
				BackgroundImageLayout = value
			End Set
		End Property

		Protected Sub UpdateHeader()
			fHeader?.Invalidate()
		End Sub
#End Region

#Region "Session and actions"
		''' <summary>The actions the form was opened with (never Nothing).</summary>
		Public Property OpenActions As FormActionCollection
			Get
				Return fOpenActions
			End Get
			Set(value As FormActionCollection)
				fOpenActions = If(value, New FormActionCollection)
			End Set
		End Property

		''' <summary>The form's unit of work; created on first use and disposed with the form.</summary>
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property Session As Data.BelnorexSession
			Get
				If fSession Is Nothing AndAlso Not DesignMode Then
					SetSession(Data.DataModule.CreateSession(), True)
				End If
				Return fSession
			End Get
			Set(value As Data.BelnorexSession)
				SetSession(value, False)
			End Set
		End Property

		Protected Sub SetSession(value As Data.BelnorexSession, ownsSession As Boolean)
			If value Is fSession Then Return
			ReleaseSession()
			fSession = value
			fOwnsSession = ownsSession
			If fSession IsNot Nothing Then
				AddHandler fSession.AfterBeginTransaction, AddressOf SessionTransactionChanged
				AddHandler fSession.AfterCommitTransaction, AddressOf SessionTransactionChanged
				AddHandler fSession.AfterRollbackTransaction, AddressOf SessionTransactionChanged
			End If
			OnSessionChanged()
		End Sub

		Private Sub ReleaseSession()
			If fSession IsNot Nothing Then
				RemoveHandler fSession.AfterBeginTransaction, AddressOf SessionTransactionChanged
				RemoveHandler fSession.AfterCommitTransaction, AddressOf SessionTransactionChanged
				RemoveHandler fSession.AfterRollbackTransaction, AddressOf SessionTransactionChanged
				If fOwnsSession Then fSession.Dispose()
			End If
			fSession = Nothing
		End Sub

		Protected ReadOnly Property HasSession As Boolean
			Get
				Return fSession IsNot Nothing
			End Get
		End Property

		''' <summary>Runs after the form's session was replaced.</summary>
		Protected Overridable Sub OnSessionChanged()
		End Sub

		''' <summary>Runs after a transaction begins, commits or rolls back on the form's session.</summary>
		Protected Overridable Sub SessionTransactionChanged(sender As Object, e As SessionManipulationEventArgs)
		End Sub

		''' <summary>The right a user needs to open this form; Nothing when anyone may.</summary>
		Public Overridable Function GetFormSecurityItem() As SecurityItem
			Return Nothing
		End Function
#End Region

#Region "Lookups"
		''' <summary>Fills a lookup editor (or its repository item) with the T records of the form's
		''' session that match criteria, or with the values of enum T.</summary>
		Public Function SetupLookupEditAsync(Of T)(edit As Object, Optional criteria As CriteriaOperator = Nothing, Optional includeInactive As Boolean = False, Optional allowClear As Boolean = False, Optional sortDescending As Boolean = False) As Task
			Return SetupLookupEditAsync(GetType(T), edit, criteria, includeInactive, allowClear, sortDescending)
		End Function

		Public Function SetupLookupEditAsync(type As Type, edit As Object, criteria As CriteriaOperator, Optional includeInactive As Boolean = False, Optional allowClear As Boolean = False, Optional sortDescending As Boolean = False) As Task
			LookupSetup.Setup(Session, type, edit, criteria, includeInactive, allowClear, sortDescending)
			Return Task.CompletedTask
		End Function
#End Region

		''' <summary>Logs a failure and shows it to the user (title, then the error's message).</summary>
		Public Sub ErrorOccurred(errorTitle As String, ex As Exception)
			ex.Report(errorTitle)
			DevExpress.XtraEditors.XtraMessageBox.Show(errorTitle & Environment.NewLine & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Sub

		''' <summary>Removes every data binding of the form's controls.</summary>
		Public Sub Unbind()
			UnbindAll(Me)
		End Sub

		Private Shared Sub UnbindAll(c As Control)
			c.DataBindings.Clear()
			For Each child As Control In c.Controls
				UnbindAll(child)
			Next
		End Sub

		''' <summary>Scales designer pixel sizes to the screen's DPI.</summary>
		Public ReadOnly Property ScaleDPI As DpiScaler
			Get
				Return New DpiScaler(Me)
			End Get
		End Property
		Public ReadOnly Property ScaleHelper As DpiScaler
			Get
				Return ScaleDPI
			End Get
		End Property

		Public Class DpiScaler
			Private ReadOnly fFactorX, fFactorY As Single
			Friend Sub New(c As Control)
				Using g = c.CreateGraphics()
					fFactorX = g.DpiX / 96.0F
					fFactorY = g.DpiY / 96.0F
				End Using
			End Sub
			Public Function ScaleHorizontal(value As Integer) As Integer
				Return CInt(value * fFactorX)
			End Function
			Public Function ScaleVertical(value As Integer) As Integer
				Return CInt(value * fFactorY)
			End Function
		End Class

		Protected Overrides Sub OnLoad(e As EventArgs)
			' Docked first (last in z-order), so the header spans the top above the designer's docked controls.
			fHeader.SendToBack()
			If Not DesignMode Then
				Dim item = GetFormSecurityItem()
				If item IsNot Nothing AndAlso Not item.Allowed(Session.UserId) Then
					DevExpress.XtraEditors.XtraMessageBox.Show("You do not have permission to open " & Text, "No Access", MessageBoxButtons.OK, MessageBoxIcon.Warning)
					BeginInvoke(New MethodInvoker(AddressOf Close))
				End If
			End If
			MyBase.OnLoad(e)
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then ReleaseSession()
			MyBase.Dispose(disposing)
		End Sub

		''' <summary>The coloured band at the top: icon, title, detail title, ID and contact.</summary>
		Private Class HeaderPanel
			Inherits Panel
			Private ReadOnly fForm As BaseForm

			Public Sub New(form As BaseForm)
				fForm = form
				Height = 44
				DoubleBuffered = True
			End Sub

			Protected Overrides Sub OnPaint(e As PaintEventArgs)
				Dim f = fForm
				Dim g = e.Graphics
				Using back As New SolidBrush(f.HeaderColor)
					g.FillRectangle(back, ClientRectangle)
				End Using
				Dim x = 8
				If f.IconPNG IsNot Nothing Then
					g.DrawImage(f.IconPNG, x, (Height - 16) \ 2, 16, 16)
					x += 24
				End If
				Dim fore = If(f.HeaderColor.GetBrightness() < 0.5, Color.White, Color.Black)
				Using big As New Font(Font.FontFamily, 12, FontStyle.Bold), small As New Font(Font.FontFamily, 8.25F), b As New SolidBrush(fore)
					Dim title = If(f.HeaderTitle, f.Text)
					g.DrawString(title, big, b, x, 4)
					Dim detail = String.Join("   ", {f.HeaderID, f.HeaderDetailTitle}.Where(Function(s) Not String.IsNullOrEmpty(s)))
					g.DrawString(detail, small, b, x, 25)
					Dim contact = String.Join("   ", {f.HeaderContactName, f.HeaderContactPhone}.Where(Function(s) Not String.IsNullOrEmpty(s)))
					Dim w = g.MeasureString(contact, small).Width
					g.DrawString(contact, small, b, Width - w - 8, 25)
				End Using
			End Sub
		End Class

	End Class

End Namespace

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Core.Setting

	''' <summary>
	''' Both the site settings and the client settings carry UseWebProxy through this interface, so
	''' proxy handling can take either one.
	''' </summary>
	Public Interface IProxySetting
		Property UseWebProxy As Boolean
	End Interface

	''' <summary>
	''' Address is Nothing and Port is 0 when the site XML gives no value for them.
	''' </summary>
	Public Class RemoteEndpointSetting
		Public Property Address As String
		Public Property Port As Integer
	End Class

	' One BMS server "site": what https://<server>/settings answers.
	Public Interface IRemoteSiteSetting
		Inherits IProxySetting
		Property Title As String
		Property DbCode As String
		Property Http As RemoteEndpointSetting
		Property LiteHttp As RemoteEndpointSetting
		Property LastLogonUsername As String
	End Interface

	''' <summary>
	''' Http and LiteHttp start as new, empty endpoints, so they are never Nothing unless a caller
	''' assigns Nothing.
	''' </summary>
	Public Class MemoryRemoteSiteSetting
		Implements IRemoteSiteSetting
		Public Property Title As String Implements IRemoteSiteSetting.Title
		Public Property DbCode As String Implements IRemoteSiteSetting.DbCode
		Public Property Http As New RemoteEndpointSetting Implements IRemoteSiteSetting.Http
		Public Property LiteHttp As New RemoteEndpointSetting Implements IRemoteSiteSetting.LiteHttp
		Public Property LastLogonUsername As String Implements IRemoteSiteSetting.LastLogonUsername
		Public Property UseWebProxy As Boolean Implements IProxySetting.UseWebProxy

		' Reads the site XML: <RemoteSiteSetting><Title/><DbCode/><Http><Address/><Port/></Http><LiteHttp>...</LiteHttp></RemoteSiteSetting>.
		Public Shared Function CreateFromXML(s As IO.Stream) As IRemoteSiteSetting
			Dim root = XElement.Load(s)
			' A missing element gives Address Nothing and Port 0, because the Integer? cast of a
			' missing element is Nothing. Port text that is not a number throws FormatException
			' instead.
			Dim endpoint = Function(name As String) New RemoteEndpointSetting With {.Address = CStr(root.Element(name)?.Element("Address")), .Port = If(CType(root.Element(name)?.Element("Port"), Integer?), 0)}
			' The LastLogonUsername and UseWebProxy elements are optional. A missing UseWebProxy
			' reads as False.
			Dim site As New MemoryRemoteSiteSetting With {
				.Title = CStr(root.Element("Title")), .DbCode = CStr(root.Element("DbCode")),
				.Http = endpoint("Http"), .LiteHttp = endpoint("LiteHttp"),
				.LastLogonUsername = CStr(root.Element("LastLogonUsername")),
				.UseWebProxy = If(CType(root.Element("UseWebProxy"), Boolean?), False)}
			' Only the Http endpoint is required; LiteHttp may stay empty. For example, a site
			' whose Http Port is missing or 0 is rejected here.
			If String.IsNullOrEmpty(site.Http.Address) OrElse site.Http.Port <= 0 Then Throw New IO.InvalidDataException("The site settings name no Http address and port")
			Return site
		End Function
	End Class

	' The form kept in the client's settings file (Settings.RemoteHosts).
	Public Class XmlRemoteSiteSetting
		Inherits MemoryRemoteSiteSetting

		' Copies the source's values into this setting.
		Public Sub Clone(source As IRemoteSiteSetting)
			Title = source.Title
			DbCode = source.DbCode
			' The endpoints are copied into new objects, so later changes to this setting's Http
			' or LiteHttp do not reach the source. A source endpoint of Nothing becomes Address
			' Nothing and Port 0.
			Http = New RemoteEndpointSetting With {.Address = source.Http?.Address, .Port = If(source.Http?.Port, 0)}
			LiteHttp = New RemoteEndpointSetting With {.Address = source.LiteHttp?.Address, .Port = If(source.LiteHttp?.Port, 0)}
			LastLogonUsername = source.LastLogonUsername
			UseWebProxy = source.UseWebProxy
		End Sub
	End Class

	''' <summary>
	''' Kept as the Client element of the settings file, beside RemoteHosts.
	''' </summary>
	Public Class ClientSetting
		Implements IProxySetting
		Public Property LastServerAddress As String
		Public Property LastUsername As String
		Public Property UseWebProxy As Boolean Implements IProxySetting.UseWebProxy
		' "DISABLED" turns skinning off.
		Public Property Skin As String
		Public Property SkinPalette As String
		' 0 = 8.25pt, 1 = 9.5pt, 2 = 11pt.
		Public Property FontSize As Integer
		' 0 standard, -1 no limit, 1 small.
		Public Property TabSize As Integer
		Public Property UseSmallMenuIcons As Boolean
		' Detail forms put TitlePrefixShort before their title.
		Public Property UseShortTitles As Boolean
		Public Property UseLegacyRDPClient As Boolean
		Public Property RDPResolution As String
		Public Property IconsMoveToMenu As New List(Of String)
	End Class

	Public Interface IClientSettingStore
		Property Client As ClientSetting
		Property RemoteHosts As BindingList(Of XmlRemoteSiteSetting)
		Sub Save()
	End Interface

	' The client's settings file (pririVel.settingdata), XML.
	<XmlRoot("ClientSettings")>
	Public Class XmlClientSettingStore
		Implements IClientSettingStore
		''' <summary>
		''' There is one serializer for the type, built once. Save also locks on it, so saves from
		''' every store in the process run one at a time.
		''' </summary>
		Private Shared ReadOnly Serializer As New XmlSerializer(GetType(XmlClientSettingStore))
		''' <summary>
		''' This field is private, so XmlSerializer leaves it out of the file. Load sets it and Save
		''' writes to it.
		''' </summary>
		Private fPath As String

		Public Property Client As New ClientSetting Implements IClientSettingStore.Client
		Public Property RemoteHosts As New BindingList(Of XmlRemoteSiteSetting) Implements IClientSettingStore.RemoteHosts

		' The settings in the file, or defaults when it is missing or unreadable.
		Public Shared Function Load(path As String) As IClientSettingStore
			Dim store As XmlClientSettingStore = Nothing
			' A missing file gives a store of defaults without a trace message. A file that fails
			' to deserialize is traced and also gives defaults, so Load never throws for a bad
			' file.
			If IO.File.Exists(path) Then
				Try
					Using s = IO.File.OpenRead(path)
						store = CType(Serializer.Deserialize(s), XmlClientSettingStore)
					End Using
				Catch ex As Exception
					Trace.WriteLine($"Settings file {path} not readable, using defaults: {ex.Message}")
				End Try
			End If
			If store Is Nothing Then store = New XmlClientSettingStore
			' The path is set on defaults too, so the first Save creates the file at that path.
			store.fPath = path
			Return store
		End Function

		Public Sub Save() Implements IClientSettingStore.Save
			SyncLock Serializer
				IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(fPath))
				' The XML is written to a .tmp file first, so a failure while serializing leaves
				' the previous settings file untouched.
				Dim temp = fPath & ".tmp"
				Using s = IO.File.Create(temp)
					Serializer.Serialize(s, Me)
				End Using
				' The old file is deleted before the move because File.Move does not overwrite an
				' existing target.
				If IO.File.Exists(fPath) Then IO.File.Delete(fPath)
				IO.File.Move(temp, fPath)
			End SyncLock
		End Sub
	End Class

End Namespace

' Stand-in for EWSoftware.PDI (Personal Data Interchange library, not served here): the vCard members
' the client and partner forms call, writing real vCard 2.1 / 3.0 text.
Imports System.IO
Imports System.Text
Imports EWSoftware.PDI.Properties

Namespace EWSoftware.PDI.Properties

	''' <summary>
	''' Imitates the vCard part of EWSoftware.PDI, but far smaller than that library: a VCard here
	''' keeps and writes only the name, nickname, title, organization, telephones, addresses and
	''' e-mail addresses, and no other vCard properties.
	''' </summary>
	Public Enum SpecificationVersions
		None
		vCard21
		vCard30
	End Enum

	<Flags>
	Public Enum AddressTypes
		None = 0
		Domestic = 1
		International = 2
		Postal = 4
		Parcel = 8
		Home = 16
		Work = 32
		Preferred = 64
	End Enum

	<Flags>
	Public Enum PhoneTypes
		None = 0
		Preferred = 1
		Home = 2
		Work = 4
		Voice = 8
		Fax = 16
		Cell = 32
		Pager = 64
	End Enum

	Public Class TextProperty
		Public Property Value As String
	End Class

	''' <summary>The structured name (N): Value is the raw text when the parts are not set.</summary>
	Public Class NameProperty
		Inherits TextProperty
		Public Property FamilyName As String
		Public Property GivenName As String
	End Class

	Public Class AddressProperty
		Public Property POBox As String
		Public Property ExtendedAddress As String
		Public Property StreetAddress As String
		Public Property Locality As String
		Public Property Region As String
		Public Property PostalCode As String
		Public Property Country As String
		Public Property AddressTypes As AddressTypes
	End Class

	Public Class TelephoneCollection
		Inherits List(Of KeyValuePair(Of PhoneTypes, String))
		Public Overloads Sub Add(types As PhoneTypes, number As String)
			Add(New KeyValuePair(Of PhoneTypes, String)(types, number))
		End Sub
	End Class

End Namespace

Namespace EWSoftware.PDI.Objects

	Public Class VCard
		Public Property Version As SpecificationVersions = SpecificationVersions.vCard30
		Public ReadOnly Property Name As New NameProperty
		Public ReadOnly Property Title As New TextProperty
		Public ReadOnly Property Nickname As New TextProperty
		Public ReadOnly Property Organization As New TextProperty
		Public ReadOnly Property Telephones As New TelephoneCollection
		Public ReadOnly Property Addresses As New List(Of AddressProperty)
		Public ReadOnly Property EMailAddresses As New List(Of String)

		Public Sub WriteToStream(writer As TextWriter)
			Dim v21 = Version = SpecificationVersions.vCard21
			writer.Write("BEGIN:VCARD" & vbCrLf)
			writer.Write($"VERSION:{If(v21, "2.1", "3.0")}" & vbCrLf)
			Dim n = If(String.IsNullOrEmpty(Name.FamilyName) AndAlso String.IsNullOrEmpty(Name.GivenName),
					   If(Name.Value, ""), $"{Escape(Name.FamilyName)};{Escape(Name.GivenName)};;;")
			Dim fn = If(String.IsNullOrEmpty(Name.FamilyName) AndAlso String.IsNullOrEmpty(Name.GivenName),
						If(Name.Value, ""), $"{Name.GivenName} {Name.FamilyName}".Trim())
			WriteLine(writer, "N", Nothing, n, v21, raw:=True)
			WriteLine(writer, "FN", Nothing, fn, v21)
			If Not v21 Then WriteLine(writer, "NICKNAME", Nothing, Nickname.Value, v21)
			WriteLine(writer, "TITLE", Nothing, Title.Value, v21)
			WriteLine(writer, "ORG", Nothing, Organization.Value, v21)
			For Each t In Telephones
				WriteLine(writer, "TEL", TypeNames(t.Key), t.Value, v21)
			Next
			For Each a In Addresses
				Dim value = String.Join(";", {a.POBox, a.ExtendedAddress, a.StreetAddress, a.Locality, a.Region, a.PostalCode, a.Country}.Select(AddressOf Escape))
				If value.Replace(";", "") <> "" Then WriteLine(writer, "ADR", TypeNames(a.AddressTypes), value, v21, raw:=True)
			Next
			For Each e In EMailAddresses
				WriteLine(writer, "EMAIL", {"INTERNET"}, e, v21)
			Next
			writer.Write("END:VCARD" & vbCrLf)
		End Sub

		Private Shared Function TypeNames(flags As [Enum]) As IEnumerable(Of String)
			Dim map As New Dictionary(Of String, String) From {{"International", "INTL"}, {"Domestic", "DOM"}, {"Preferred", "PREF"}}
			Return [Enum].GetValues(flags.GetType()).Cast(Of [Enum]).
				Where(Function(f) Convert.ToInt32(f) <> 0 AndAlso flags.HasFlag(f)).
				Select(Function(f) If(map.ContainsKey(f.ToString()), map(f.ToString()), f.ToString().ToUpperInvariant()))
		End Function

		Private Shared Function Escape(value As String) As String
			Return If(value, "").Replace("\", "\\").Replace(";", "\;").Replace(",", "\,")
		End Function

		Private Shared Sub WriteLine(writer As TextWriter, name As String, types As IEnumerable(Of String), value As String, v21 As Boolean, Optional raw As Boolean = False)
			If String.IsNullOrEmpty(value) Then Return
			If Not raw Then value = Escape(value)
			Dim params = If(types Is Nothing OrElse Not types.Any(), "",
							If(v21, ";" & String.Join(";", types), ";TYPE=" & String.Join(",", types)))
			If v21 AndAlso (value.Any(Function(c) AscW(c) > 126) OrElse value.Contains(vbLf)) Then
				params &= ";ENCODING=QUOTED-PRINTABLE;CHARSET=UTF-8"
				value = String.Concat(Encoding.UTF8.GetBytes(value).Select(Function(b) If(b >= 33 AndAlso b <= 126 AndAlso b <> 61, ChrW(b).ToString(), "=" & b.ToString("X2"))))
			ElseIf Not v21 Then
				value = value.Replace(vbCrLf, "\n").Replace(vbLf, "\n")
			End If
			writer.Write($"{name}{params}:{value}" & vbCrLf)
		End Sub
	End Class

End Namespace

Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Helpers

	Public NotInheritable Class EnumHelper
		Private Sub New()
		End Sub

		Public Class EnumItem
			Public Property Value As Object
			Public Property Title As String
		End Class

		''' <summary>Lookup data source of an enum: Value (the member) and Title (its name split into words).</summary>
		Public Shared Function GetEnumList(Of T As Structure)() As List(Of EnumItem)
			Return [Enum].GetValues(GetType(T)).Cast(Of Object).
				Select(Function(v) New EnumItem With {.Value = v, .Title = Extensions.SplitPascalCaseString([Enum].GetName(GetType(T), v))}).ToList()
		End Function
	End Class

	Public NotInheritable Class ClipboardHelper
		Private Sub New()
		End Sub

		''' <summary>Puts an HTML fragment (CF_HTML) and its plain-text form on the clipboard.</summary>
		Public Shared Sub CopyToClipboard(html As String, text As String)
			Dim data As New DataObject()
			data.SetData(DataFormats.Html, ToClipboardHtml(html))
			data.SetData(DataFormats.UnicodeText, If(String.IsNullOrEmpty(text), Regex.Replace(html, "<[^>]+>", ""), text))
			Clipboard.SetDataObject(data, True)
		End Sub

		Private Shared Function ToClipboardHtml(fragment As String) As String
			Const header = "Version:0.9" & vbCrLf & "StartHTML:{0:0000000000}" & vbCrLf & "EndHTML:{1:0000000000}" & vbCrLf &
				"StartFragment:{2:0000000000}" & vbCrLf & "EndFragment:{3:0000000000}" & vbCrLf
			Dim pre = "<html><body><!--StartFragment-->"
			Dim post = "<!--EndFragment--></body></html>"
			Dim headLen = String.Format(header, 0, 0, 0, 0).Length
			Dim startFrag = headLen + Encoding.UTF8.GetByteCount(pre)
			Dim endFrag = startFrag + Encoding.UTF8.GetByteCount(fragment)
			Dim endHtml = endFrag + Encoding.UTF8.GetByteCount(post)
			Return String.Format(header, headLen, endHtml, startFrag, endFrag) & pre & fragment & post
		End Function
	End Class

	Public NotInheritable Class PasswordHelper
		Private Sub New()
		End Sub

		Private Const Letters = "abcdefghijkmnpqrstuvwxyzABCDEFGHJKLMNPQRSTUVWXYZ"
		Private Const Digits = "23456789"
		Private Const Symbols = "!@#$%*?"

		''' <summary>A random 12-character password with letters, digits and a symbol.</summary>
		Public Shared Function GetRandomPassword() As String
			Dim pick = Function(chars As String) chars(RandomNumber(chars.Length))
			Dim result As New List(Of Char)
			For i = 1 To 9
				result.Add(pick(Letters))
			Next
			result.Add(pick(Digits))
			result.Add(pick(Digits))
			result.Add(pick(Symbols))
			Return New String(result.OrderBy(Function(c) RandomNumber(Integer.MaxValue)).ToArray())
		End Function

		''' <summary>
		''' The pricing-tool account password of a tool folder: derived from the folder name alone (its
		''' SHA-256, as letters and digits), so BMS and the tool server compute the same one.
		''' </summary>
		Public Shared Function GetDefaultUserPassword(folderLocation As String) As String
			Using sha = SHA256.Create()
				Dim hash = sha.ComputeHash(Encoding.UTF8.GetBytes(If(folderLocation, "").Trim().ToLowerInvariant()))
				Return New String(hash.Take(14).Select(Function(b, i) If(i Mod 3 = 2, Digits(b Mod Digits.Length), Letters(b Mod Letters.Length))).ToArray())
			End Using
		End Function

		Private Shared Function RandomNumber(max As Integer) As Integer
			Dim bytes(3) As Byte
			Using rng = RandomNumberGenerator.Create()
				rng.GetBytes(bytes)
			End Using
			Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(max))
		End Function
	End Class

	''' <summary>The spell-check word lists: a shared one and one per user, kept under the data path.</summary>
	Public NotInheritable Class DictionaryHelper
		Private Sub New()
		End Sub

		Public Shared ReadOnly Property Words As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
		Public Shared ReadOnly Property CustomWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
		Public Shared Property CustomDictionaryPath As String

		Private Shared Function Folder() As String
			Dim path = IO.Path.Combine(Paths.GetBaseStoragePath(), "dictionary")
			Directory.CreateDirectory(path)
			Return path
		End Function

		Public Shared Sub InitialiseDictionary()
			Words.Clear()
			Dim file = Path.Combine(Folder(), "dictionary.dic")
			If IO.File.Exists(file) Then Words.UnionWith(IO.File.ReadAllLines(file).Where(Function(l) l.Trim() <> ""))
		End Sub

		Public Shared Sub InitialiseCustomDictionary(userId As Integer)
			CustomWords.Clear()
			CustomDictionaryPath = Path.Combine(Folder(), $"custom-{userId}.dic")
			If File.Exists(CustomDictionaryPath) Then CustomWords.UnionWith(File.ReadAllLines(CustomDictionaryPath).Where(Function(l) l.Trim() <> ""))
		End Sub
	End Class

	Public Module HelperModule
		''' <summary>The text property that names a record of the class (Title, Name, TradingName, Description or Code).</summary>
		Public Function GetLookupDisplayProperty(t As Type) As PropertyInfo
			For Each name In {"Title", "Name", "TradingName", "Description", "Code"}
				Dim p = t.GetProperty(name, BindingFlags.Public Or BindingFlags.Instance)
				If p IsNot Nothing AndAlso p.PropertyType Is GetType(String) Then Return p
			Next
			Return Nothing
		End Function
	End Module

End Namespace

Namespace Validation
	Public Module ValidationModule
		Public Function IsValidEmail(address As String) As Boolean
			If String.IsNullOrWhiteSpace(address) Then Return False
			Return Regex.IsMatch(address.Trim(), "^[^@\s]+@[^@\s]+\.[^@\s]+$")
		End Function
	End Module
End Namespace

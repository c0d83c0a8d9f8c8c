Imports Belnorex.Data.Objects

Namespace Pritetro

	''' <summary>A file in a pricing tool's folder on the server: Pritetro/&lt;tool folder&gt;/&lt;relative path&gt;.</summary>
	Public Class PritetroFileInfo
		Inherits Communication.RemoteFileInfoBase

		Public ReadOnly Property Tool As QuoteToolInfo
		Public ReadOnly Property RelativePath As String

		Public Sub New(tool As QuoteToolInfo, relativePath As String)
			Me.Tool = tool
			Me.RelativePath = If(relativePath, "").Replace("\"c, "/"c).Trim("/"c)
		End Sub

		Public Overrides Function GetRelativePath() As String
			Return String.Join("/", {"Pritetro", Tool.FolderLocation, RelativePath}.Where(Function(p) Not String.IsNullOrEmpty(p)))
		End Function

		Public Overrides ReadOnly Property RemoteFileName As String
			Get
				Return IO.Path.GetFileName(RelativePath)
			End Get
		End Property
	End Class

End Namespace

Namespace Pritetro.Helpers

	Public Module PritetroHelperModule
		''' <summary>
		''' The dealer's current vendors per pricing tool: key = the tool's folder, value = the TBS
		''' vendor ids of the dealer's manufacturers served by that tool.
		''' </summary>
		Public Function GetDealerVendorList(dealer As Dealer) As Dictionary(Of String, List(Of Integer))
			Dim result As New Dictionary(Of String, List(Of Integer))(StringComparer.OrdinalIgnoreCase)
			For Each v In dealer.Vendors
				If v.Manufacturer Is Nothing Then Continue For
				If v.ExpiryDate <> Date.MinValue AndAlso v.ExpiryDate < Date.Today Then Continue For
				Dim tools = If(v.PRITETRO IsNot Nothing, {v.PRITETRO}, v.Manufacturer.QuoteTools.ToArray())
				For Each t In tools.Where(Function(q) Not String.IsNullOrEmpty(q.FolderLocation))
					If Not result.ContainsKey(t.FolderLocation) Then result(t.FolderLocation) = New List(Of Integer)
					If Not result(t.FolderLocation).Contains(v.Manufacturer.TBSVendorID) Then result(t.FolderLocation).Add(v.Manufacturer.TBSVendorID)
				Next
			Next
			Return result
		End Function
	End Module

End Namespace

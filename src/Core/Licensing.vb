Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Namespace Core.Licensing

	Public Enum BmsLicenseNumber
		''' <summary>
		''' CheckVersion sends the value as an integer.
		''' </summary>
		None = 0
	End Enum

	Public Enum BmsLicenseStatus
		None
		Trial
		Licensed
		Expired
	End Enum

	' frmStart's and frmLoadingBelnorex's names for the same modules.
	Public Enum BmsLicenseModule
		Sales = 1
		Technician = 2
		''' <summary>
		''' Aliases share values, so Sale and Sales are the same key in Modules.
		''' </summary>
		Sale = Sales
		Tech = Technician
	End Enum

	Public Class BmsModuleInfo
		Public Property Title As String
		Public Property Expiry As Date?
	End Class

	' Shown only; nothing in the client is gated on it. The server always answers "no licence".
	Public Class BmsLicense
		''' <summary>
		''' These defaults are what a BmsLicense shows until something sets other values.
		''' </summary>
		Public Property Status As BmsLicenseStatus = BmsLicenseStatus.None
		Public Property ExpiryDate As Date?
		Public Property LoginSeats As Integer
		Public Property SaleSeats As Integer
		Public Property TechSeats As Integer
		Public Property LicenseDisplay As String = "No licence"
		Public Property Modules As New Dictionary(Of BmsLicenseModule, BmsModuleInfo)

		Public Function IsModuleActive(m As BmsLicenseModule) As Boolean
			' A module missing from Modules is inactive, and one without Expiry never expires.
			' Expiry must be later than local now, so an Expiry of yesterday returns False.
			Return Modules.ContainsKey(m) AndAlso (Not Modules(m).Expiry.HasValue OrElse Modules(m).Expiry.Value > Date.Now)
		End Function
	End Class

	Public Module LicenseHelper
		''' <summary>
		''' Computed on the first call and reused for the rest of the process.
		''' </summary>
		Private fKey As String

		' This machine's fingerprint: a hash of its name, its machine id and its network cards' MAC addresses.
		Public Function GetHardwareKey() As String
			If fKey Is Nothing Then
				Dim parts As New List(Of String) From {Environment.MachineName}
				' The first of these files that exists is used. Where neither exists, the key
				' rests on the machine name and MAC addresses alone.
				For Each f In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
					If IO.File.Exists(f) Then
						parts.Add(IO.File.ReadAllText(f).Trim())
						Exit For
					End If
				Next
				Try
					' Loopback adapters and all-zero addresses are left out. Sorting keeps the key
					' the same whatever order the adapters are listed in.
					parts.AddRange(NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).Select(Function(n) n.GetPhysicalAddress().ToString()).Where(Function(m) m.Trim("0"c) <> "").OrderBy(Function(m) m))
				Catch ex As Exception
					' On failure the key is built from the machine name and machine id only.
					Trace.WriteLine("No network cards read for the hardware key: " & ex.Message)
				End Try
				Using sha = SHA256.Create()
					Dim hash = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(String.Join("|", parts)))
					' Uses the first 20 of the 32 hash bytes as five groups of 8 uppercase hex
					' digits joined by "-". The key is always 44 characters.
					fKey = String.Join("-", Enumerable.Range(0, 5).Select(Function(i) BitConverter.ToString(hash, i * 4, 4).Replace("-", "")))
				End Using
			End If
			Return fKey
		End Function
	End Module

End Namespace

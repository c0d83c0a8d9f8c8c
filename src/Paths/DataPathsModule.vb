Imports System.IO

Namespace Paths

	''' <summary>Where the program keeps its per-user files (settings, vCards, downloads, logs).</summary>
	Public Module DataPathsModule

		''' <summary>%LOCALAPPDATA%/Belnorex/BMS, or the folder BELNOREX_DATA names; created if missing.</summary>
		Public Function GetBaseStoragePath() As String
			Dim path = Environment.GetEnvironmentVariable("BELNOREX_DATA")
			If String.IsNullOrEmpty(path) Then
				path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Belnorex", "BMS")
			End If
			Directory.CreateDirectory(path)
			Return path
		End Function

		''' <summary>The local cache copy of a server file: files/&lt;its relative path on the server&gt;.</summary>
		Public Function GetLocalFilePath(remoteFileInfo As Communication.RemoteFileInfoBase) As String
			Dim parts = remoteFileInfo.GetRelativePath().Split({"/"c, "\"c}, StringSplitOptions.RemoveEmptyEntries)
			Dim result = Path.Combine({GetBaseStoragePath(), "files"}.Concat(parts).ToArray())
			Directory.CreateDirectory(Path.GetDirectoryName(result))
			Return result
		End Function

	End Module

End Namespace

Imports Belnorex.Data.Objects

Namespace Communication

	' A file in the server's file store, with its copy in the local cache.
	Public MustInherit Class RemoteFileInfoBase
		' The "/"-separated path on the server.
		Public MustOverride Function GetRelativePath() As String

		''' <summary>
		''' By default the name shown to users is the whole relative path.
		''' </summary>
		Public Overridable ReadOnly Property RemoteFileName As String
			Get
				Return GetRelativePath()
			End Get
		End Property

		''' <summary>
		''' Where Download writes the file and RunFile looks for it.
		''' </summary>
		Public Function GetLocalFilePath() As String
			Return Paths.DataPathsModule.GetLocalFilePath(Me)
		End Function

		''' <summary>
		''' Returns a failed result instead of throwing when the file has not been downloaded.
		''' </summary>
		Public Function RunFile() As xUtils.xResult
			Return Core.CommonModule.RunFile(Me)
		End Function
	End Class

	Public Enum AttachmentType
		Attachment
		SupplierCommissionInvoice
	End Enum

	Public Class AttachmentFileInfo
		Inherits RemoteFileInfoBase
		Private ReadOnly fPath As String

		Public Sub New(type As AttachmentType, ownerId As Integer, fileName As String)
			' The enum member's name is the first segment. GetFileName drops any folders, e.g.
			' (SupplierCommissionInvoice, 42, "C:\x\inv.pdf") gives
			' "SupplierCommissionInvoice/42/inv.pdf".
			fPath = $"{type}/{ownerId}/{IO.Path.GetFileName(fileName)}"
		End Sub

		' The place the attachment was uploaded to (its FileLocation), else Attachment/<ID>/<Name><FileExtension>.
		Public Sub New(att As Attachment)
			Dim location = Convert.ToString(att.FileLocation)
			' Convert.ToString returns "" for Nothing, so a null or empty location falls back. No
			' dot is added, e.g. ID 7, Name "scan" and FileExtension ".pdf" give
			' "Attachment/7/scan.pdf".
			fPath = If(String.IsNullOrEmpty(location), $"{AttachmentType.Attachment}/{att.ID}/{att.Name}{att.FileExtension}", location)
		End Sub

		Public Overrides Function GetRelativePath() As String
			Return fPath
		End Function
	End Class

	' A quote tool's file: QuoteTool/<tool ID>/<file name>.
	Public Class ToolFileInfo
		Inherits RemoteFileInfoBase
		Private ReadOnly fToolId As Integer
		Private ReadOnly fFileName As String

		Public Sub New(tool As QuoteTool)
			Me.New(tool.ID, tool.FileName)
		End Sub

		Public Sub New(toolId As Integer, fileName As String)
			fToolId = toolId
			' Dropping folders keeps the path at exactly three segments.
			fFileName = IO.Path.GetFileName(fileName)
		End Sub

		Public Overrides Function GetRelativePath() As String
			Return $"QuoteTool/{fToolId}/{fFileName}"
		End Function
	End Class

	Public Class FolderFileInfo
		Public Property Name As String
		Public Property IsFolder As Boolean
		Public Property Size As Long
	End Class

	''' <summary>
	''' Returned by Upload and Download. State starts at Transferring, the zero member, until the
	''' method sets Completed or Failed. Exception is set only on failure.
	''' </summary>
	Public Class FileTransferBase
		Public Enum FileTransferState
			Transferring
			TransferCompleted
			TransferFailed
		End Enum

		Public Sub New(file As RemoteFileInfoBase)
			RemoteFileInfo = file
		End Sub

		Public Property State As FileTransferState
		Public Property TotalBytes As Long
		Public Property BytesTransferred As Long
		Public ReadOnly Property RemoteFileInfo As RemoteFileInfoBase
		Public Property Exception As Exception
	End Class

	Public Class FileTransferDownload
		Inherits FileTransferBase

		Public Sub New(file As RemoteFileInfoBase)
			MyBase.New(file)
		End Sub

		''' <summary>
		''' Computed on each read from the remote file, so it always matches the path Download
		''' writes to.
		''' </summary>
		Public ReadOnly Property LocalFilePath As String
			Get
				Return RemoteFileInfo.GetLocalFilePath()
			End Get
		End Property
	End Class

End Namespace

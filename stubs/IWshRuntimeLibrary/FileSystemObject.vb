' Stand-in for the Windows Script Host's COM file-system object (IWshRuntimeLibrary), which cannot
' be had here: only the members that the View Settings window calls, working through System.IO.
Public Class FileSystemObject
	Public Function FolderExists(ByVal FolderSpec As String) As Boolean
		Return System.IO.Directory.Exists(FolderSpec)
	End Function

	Public Function GetFolder(ByVal FolderPath As String) As Folder
		If Not FolderExists(FolderPath) Then Throw New System.IO.DirectoryNotFoundException("Path not found: " & FolderPath)
		Return New Folder(FolderPath)
	End Function
End Class

Public Class Folder
	Private ReadOnly FolderPath As String

	Friend Sub New(ByVal FolderPath As String)
		Me.FolderPath = FolderPath
	End Sub

	' Only ReadOnly (1), Hidden (2), System (4) and Archive (32) can be set: -1 sets them all, 0 clears them.
	Public WriteOnly Property Attributes() As Integer
		Set(ByVal Value As Integer)
			System.IO.File.SetAttributes(FolderPath, CType(Value And 39, System.IO.FileAttributes))
		End Set
	End Property
End Class

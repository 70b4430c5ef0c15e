' Stand-in for the Windows component "Scripting.FileSystemObject": the file calls that the code makes,
' done on this machine's files. Backslashes in paths are read as folder separators.

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Implements IDisposable

    Public Function FileExists(ByVal path As String) As Boolean
        Return File.Exists(ToPath(path))
    End Function

    Public Function FolderExists(ByVal path As String) As Boolean
        Return Directory.Exists(ToPath(path))
    End Function

    ''' <summary>Makes one folder; an existing folder or a missing parent throws, as on Windows.</summary>
    Public Function CreateFolder(ByVal path As String) As Folder
        Dim full As String = ToPath(path)
        If Directory.Exists(full) Then Throw New IOException("File already exists: " & path)
        If Not Directory.Exists(IO.Path.GetDirectoryName(full)) Then Throw New DirectoryNotFoundException("Path not found: " & path)
        Directory.CreateDirectory(full)
        Return New Folder(full)
    End Function

    Public Sub DeleteFile(ByVal path As String, Optional ByVal force As Boolean = False)
        Dim full As String = ToPath(path)
        If Not File.Exists(full) Then Throw New FileNotFoundException("File not found: " & path)
        If force Then File.SetAttributes(full, FileAttributes.Normal)
        File.Delete(full)
    End Sub

    Public Sub DeleteFolder(ByVal path As String, Optional ByVal force As Boolean = False)
        Dim full As String = ToPath(path)
        If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException("Path not found: " & path)
        ' The force argument is ignored: the folder goes with everything in it, read-only files
        ' included, whereas Windows' DeleteFolder without force refuses read-only files.
        Directory.Delete(full, True)
    End Sub

    Public Sub CopyFile(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = True)
        ' Wildcards in the last part of source, which Windows' CopyFile expands, reach File.Copy
        ' unchanged here.
        File.Copy(ToPath(source), ToPath(destination), overwrite)
    End Sub

    Public Function GetFolder(ByVal path As String) As Folder
        Dim full As String = ToPath(path)
        If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException("Path not found: " & path)
        Return New Folder(full)
    End Function

    Public Function BuildPath(ByVal path As String, ByVal name As String) As String
        If path.EndsWith("\") OrElse path.EndsWith("/") OrElse path = "" Then Return path & name
        Return path & "\" & name
    End Function

    ''' <summary>The extension without its dot, or "" when there is none.</summary>
    Public Function GetExtensionName(ByVal path As String) As String
        Return IO.Path.GetExtension(ToPath(path)).TrimStart("."c)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Private Shared Function ToPath(ByVal path As String) As String
        Return CommandLine.ToPath(path)
    End Function
End Class

Public Class Folder
    Private ReadOnly _path As String

    Friend Sub New(ByVal path As String)
        _path = path
    End Sub

    Public ReadOnly Property Files As List(Of FileItem)
        Get
            Return (From f In Directory.GetFiles(_path) Order By f Select New FileItem(f)).ToList()
        End Get
    End Property
End Class

Public Class FileItem
    Private ReadOnly _path As String

    Friend Sub New(ByVal path As String)
        _path = path
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return IO.Path.GetFileName(_path)
        End Get
    End Property
End Class

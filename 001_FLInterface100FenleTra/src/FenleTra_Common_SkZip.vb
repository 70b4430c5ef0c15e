' Extracts and builds ZIP archives for COM callers, using the java.io and java.util.zip stream
' classes with System.IO for paths and folders. Exec_UnZIP walks the entries in order, sends each
' file name through ResolveEntryPath and copies its bytes in 8 KB chunks. Exec_ToZIP lists every
' file under a folder and writes each one as an entry. Both close their streams in Finally and
' rethrow any error, so True is returned only when the whole archive was processed.
Imports java.io
Imports java.util.zip
Imports System.IO

<ComClass()> Public Class FenleTra_Common_SkZip
  Public Function Exec_UnZIP(ByVal zipPath As String, ByVal extractDir As String) As Boolean
    Dim zipFileStream As FileInputStream = Nothing
    Dim zipIn As ZipInputStream = Nothing
    Dim fos As FileOutputStream = Nothing
    Try
      zipFileStream = New FileInputStream(zipPath)
      zipIn = New ZipInputStream(zipFileStream)

      Dim ent As ZipEntry = zipIn.getNextEntry()
      Do Until ent Is Nothing
        'ファイルの場合
        'ディレクトリについては、自動的に作成されるようだ
        If Not ent.isDirectory Then
          Dim filePath As String = ResolveEntryPath(extractDir, ent.getName())
          Dim dirName As String = Path.GetDirectoryName(filePath)
          Directory.CreateDirectory(dirName)
          fos = New FileOutputStream(filePath)
          ' Java streams work in signed bytes, so the buffer is SByte. read returns -1 at the end
          ' of the entry, which ends the loop.
          Dim buf As SByte() = New SByte(8192 - 1) {}
          Dim r As Integer
          Do
            r = zipIn.read(buf, 0, buf.Length)
            If r > 0 Then
              fos.write(buf, 0, r)
            End If
          Loop Until r <= 0
          fos.close()
          ' Cleared after closing so the Finally block does not close it a second time.
          fos = Nothing
        End If
        ent = zipIn.getNextEntry()
      Loop
      Exec_UnZIP = True
    Catch ex As Exception
      Exec_UnZIP = False
      Throw
    Finally
      If fos IsNot Nothing Then fos.close()
      If zipIn IsNot Nothing Then zipIn.close()
      If zipFileStream IsNot Nothing Then zipFileStream.close()
    End Try
  End Function


  ''' <summary>
  ''' Packs every file under extractDir into a new archive at zipPath, named by its path below extractDir.
  ''' </summary>
  Public Function Exec_ToZIP(ByVal zipPath As String, ByVal extractDir As String) As Boolean
    Dim zipFileStream As FileOutputStream = Nothing
    Dim zipOut As ZipOutputStream = Nothing
    Dim fis As FileInputStream = Nothing
    Try
      Dim baseDir As String = Path.GetFullPath(extractDir).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
      ' Files are listed before zipPath is created, so a new archive placed under extractDir is
      ' not packed into itself.
      Dim files As String() = Directory.GetFiles(baseDir, "*", SearchOption.AllDirectories)
      zipFileStream = New FileOutputStream(zipPath)
      zipOut = New ZipOutputStream(zipFileStream)

      For Each filePath As String In files
        ' Entry names are relative and use forward slashes. For example, baseDir C:\data\ and file
        ' C:\data\sub\a.txt give the entry name sub/a.txt.
        zipOut.putNextEntry(New ZipEntry(filePath.Substring(baseDir.Length).Replace(Path.DirectorySeparatorChar, "/"c)))
        fis = New FileInputStream(filePath)
        Dim buf As SByte() = New SByte(8192 - 1) {}
        Dim r As Integer
        Do
          r = fis.read(buf, 0, buf.Length)
          If r > 0 Then
            zipOut.write(buf, 0, r)
          End If
        Loop Until r <= 0
        fis.close()
        fis = Nothing
        zipOut.closeEntry()
      Next
      Exec_ToZIP = True
    Catch ex As Exception
      Exec_ToZIP = False
      Throw
    Finally
      If fis IsNot Nothing Then fis.close()
      If zipOut IsNot Nothing Then zipOut.close()
      If zipFileStream IsNot Nothing Then zipFileStream.close()
    End Try
  End Function

  ''' <summary>
  ''' Returns the full target path for an entry, using the current directory when extractDir is
  ''' empty. It throws IOException when the entry would land outside that directory: with base
  ''' C:\data\, an entry named ..\x.txt resolves to C:\x.txt and is refused.
  ''' </summary>
  Private Shared Function ResolveEntryPath(ByVal extractDir As String, ByVal entryName As String) As String
    Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(extractDir), ".", extractDir))
    ' The trailing separator stops a sibling folder such as C:\data2\ from passing the prefix
    ' check for C:\data.
    If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
      baseDir = baseDir & Path.DirectorySeparatorChar
    End If
    Dim fullPath As String = Path.GetFullPath(Path.Combine(baseDir, entryName))
    If Not fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
      Throw New Global.System.IO.IOException("Zip entry is outside the extraction directory: " & entryName)
    End If
    Return fullPath
  End Function

End Class

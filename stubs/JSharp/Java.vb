' Stand-in for J#'s runtime library: java.io.FileInputStream and FileOutputStream, and
' java.util.zip.ZipInputStream, ZipOutputStream and ZipEntry, with the members that SkZip calls. The zip
' reading and writing is handed on to System.IO.Compression. As in Java, the streams read and write signed bytes.
Imports System.IO
Imports System.IO.Compression

Namespace java.io

    Public Class FileInputStream
        Friend ReadOnly Stream As Stream

        Public Sub New(ByVal name As String)
            Stream = New FileStream(name, FileMode.Open, FileAccess.Read)
        End Sub

        ''' <summary>Reads from the file; -1 at its end.</summary>
        Public Function read(ByVal b As SByte(), ByVal off As Integer, ByVal len As Integer) As Integer
            Dim n As Integer = Stream.Read(CType(CObj(b), Byte()), off, len)
            Return If(n = 0, -1, n)
        End Function

        Public Sub close()
            Stream.Dispose()
        End Sub
    End Class

    Public Class FileOutputStream
        Friend ReadOnly Stream As Stream

        Public Sub New(ByVal name As String)
            Stream = New FileStream(name, FileMode.Create, FileAccess.Write)
        End Sub

        Public Sub write(ByVal b As SByte(), ByVal off As Integer, ByVal len As Integer)
            Stream.Write(CType(CObj(b), Byte()), off, len)
        End Sub

        Public Sub close()
            Stream.Dispose()
        End Sub
    End Class

End Namespace

Namespace java.util.zip

    Public Class ZipEntry
        Private ReadOnly _name As String

        Public Sub New(ByVal name As String)
            _name = name
        End Sub

        Public Function getName() As String
            Return _name
        End Function

        ''' <summary>A directory entry's name ends with "/".</summary>
        Public Function isDirectory() As Boolean
            Return _name.EndsWith("/")
        End Function
    End Class

    ''' <summary>Reads the entries of a zip file one after another.</summary>
    Public Class ZipInputStream
        Private ReadOnly _archive As ZipArchive
        Private _next As Integer
        Private _entry As Stream

        Public Sub New(ByVal input As java.io.FileInputStream)
            _archive = New ZipArchive(input.Stream, ZipArchiveMode.Read, True)
        End Sub

        ''' <summary>Moves to the next entry; Nothing when none is left.</summary>
        Public Function getNextEntry() As ZipEntry
            If _entry IsNot Nothing Then _entry.Dispose()
            _entry = Nothing
            If _next >= _archive.Entries.Count Then Return Nothing
            Dim entry As ZipArchiveEntry = _archive.Entries(_next)
            _next += 1
            If Not entry.FullName.EndsWith("/") Then _entry = entry.Open()
            Return New ZipEntry(entry.FullName)
        End Function

        ''' <summary>Reads from the current entry; -1 at its end.</summary>
        Public Function read(ByVal b As SByte(), ByVal off As Integer, ByVal len As Integer) As Integer
            If _entry Is Nothing Then Return -1
            Dim n As Integer = _entry.Read(CType(CObj(b), Byte()), off, len)
            Return If(n = 0, -1, n)
        End Function

        Public Sub close()
            If _entry IsNot Nothing Then _entry.Dispose()
            _archive.Dispose()
        End Sub
    End Class

    ''' <summary>Writes the entries of a new zip file one after another.</summary>
    Public Class ZipOutputStream
        Private ReadOnly _archive As ZipArchive
        Private _entry As Stream

        Public Sub New(ByVal output As java.io.FileOutputStream)
            _archive = New ZipArchive(output.Stream, ZipArchiveMode.Create, True)
        End Sub

        Public Sub putNextEntry(ByVal e As ZipEntry)
            _entry = _archive.CreateEntry(e.getName()).Open()
        End Sub

        Public Sub write(ByVal b As SByte(), ByVal off As Integer, ByVal len As Integer)
            _entry.Write(CType(CObj(b), Byte()), off, len)
        End Sub

        Public Sub closeEntry()
            If _entry IsNot Nothing Then _entry.Dispose()
            _entry = Nothing
        End Sub

        Public Sub close()
            closeEntry()
            _archive.Dispose()
        End Sub
    End Class

End Namespace

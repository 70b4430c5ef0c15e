' Stand-in for the Windows component "ADODB.Stream": a binary stream written in memory and saved to a file.

<ProgId("ADODB.Stream")>
Public Class Stream
    Implements IDisposable

    Private _buffer As MemoryStream

    ''' <summary>1 binary, 2 text; the code writes binary.</summary>
    Public Property Type As Integer = 2

    Public Sub Open()
        _buffer = New MemoryStream()
    End Sub

    Public Sub Write(ByVal buffer As Byte())
        If _buffer Is Nothing Then Throw New InvalidOperationException("The stream is not open.")
        _buffer.Write(buffer, 0, buffer.Length)
    End Sub

    ''' <summary>Option 1 refuses an existing file, 2 overwrites it.</summary>
    Public Sub SaveToFile(ByVal fileName As String, Optional ByVal options As Integer = 1)
        Dim full As String = CommandLine.ToPath(fileName)
        If options <> 2 AndAlso File.Exists(full) Then Throw New IOException("Write to file failed: " & fileName)
        File.WriteAllBytes(full, _buffer.ToArray())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _buffer = Nothing
    End Sub
End Class

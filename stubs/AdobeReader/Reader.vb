' Stand-in for Adobe Reader (AcroRd32.exe), placed at the install path that the registry names
' (HKLM\SOFTWARE\Adobe\Acrobat Reader\<version>\InstallPath). It reads the PDF named by its last
' argument, says so, and runs until it is ended, as a reader window stays open until it is closed.
Module Reader
    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("AcroRd32: no file given")
            Return 1
        End If
        Dim file As String = args(args.Length - 1).Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        Dim data As Byte()
        Try
            data = System.IO.File.ReadAllBytes(file)
        Catch ex As Exception
            Console.Error.WriteLine("AcroRd32: cannot open " & file & ": " & ex.Message)
            Return 1
        End Try
        Dim isPdf As Boolean = data.Length >= 5 AndAlso System.Text.Encoding.ASCII.GetString(data, 0, 5) = "%PDF-"
        Console.WriteLine("AcroRd32: opened " & file & " (" & data.Length & " bytes" & If(isPdf, "", ", not a PDF") & ")")
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
        Return 0
    End Function
End Module

' Stand-in for the Windows Installer (msiexec.exe), which the .msi file type's open command names
' (HKEY_CLASSES_ROOT\Msi.Package\shell\open\command). It hands on to Debian's msitools:
'   msiexec.exe /i <package>
' reads the package's platform from its summary information (msiinfo suminfo, the Template line) and
' unpacks its files with msiextract into %ProgramW6432% for an x64 package, else %ProgramFiles%, the
' folder in which the installer puts them. It exits 0 when the files were installed, else with the
' Windows Installer failure code 1603, as for a file that is not a package.
Module Installer
    Const InstallFailure As Integer = 1603

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 OrElse Not args(0).Equals("/i", StringComparison.OrdinalIgnoreCase) Then
            Console.Error.WriteLine("msiexec: use msiexec.exe /i <package>")
            Return InstallFailure
        End If
        Dim package As String = args(1).Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        Dim template As String = Tool("msiinfo", "suminfo", package).FirstOrDefault(Function(line) line.StartsWith("Template:"))
        If template Is Nothing Then
            Console.Error.WriteLine("msiexec: " & package & " is not an installation package")
            Return InstallFailure
        End If
        Dim platform As String = template.Substring("Template:".Length).Split(";"c)(0).Trim()
        Dim folder As String = Environment.GetEnvironmentVariable(If(platform = "x64", "ProgramW6432", "ProgramFiles"))
        Dim files As String() = Tool("msiextract", "-C", folder, package)
        If files.Length = 0 OrElse Not files.All(Function(f) System.IO.File.Exists(System.IO.Path.Combine(folder, f))) Then
            Console.Error.WriteLine("msiexec: " & package & " was not installed")
            Return InstallFailure
        End If
        Console.WriteLine("msiexec: installed " & package & " (" & platform & ") into " & folder)
        Return 0
    End Function

    ''' <summary>Runs one of msitools' programs and gives back the lines that it printed.</summary>
    Private Function Tool(ByVal program As String, ParamArray args As String()) As String()
        Dim info As New ProcessStartInfo(program, String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim lines As String() = p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            p.WaitForExit()
            Return lines
        End Using
    End Function
End Module

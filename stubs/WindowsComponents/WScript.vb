' Stand-ins for the Windows Script Host components "WScript.Shell" and "WScript.Network": the members
' that the code calls, working on this machine (Mono's registry, the environment, processes).

''' <summary>WScript.Shell: registry reads, environment strings and starting programs.</summary>
<ProgId("WScript.Shell")>
Public Class WshShell
    Implements IDisposable

    ''' <summary>Reads a registry value; a name ending in "\" reads the key's default value. A missing value throws, as WSH does.</summary>
    Public Function RegRead(ByVal name As String) As Object
        Dim cut As Integer = name.LastIndexOf("\"c)
        Dim keyName As String = name.Substring(0, cut)
        Dim valueName As String = name.Substring(cut + 1)
        Dim value As Object = Microsoft.Win32.Registry.GetValue(keyName, valueName, Nothing)
        If value Is Nothing Then Throw New ArgumentException("Invalid root in registry key """ & name & """.")
        Return value
    End Function

    ''' <summary>Replaces each %NAME% that the environment holds with its value; others stay as they are.</summary>
    Public Function ExpandEnvironmentStrings(ByVal text As String) As String
        Return Environment.ExpandEnvironmentVariables(text)
    End Function

    ''' <summary>Starts a command line and hands back its process (its ProcessID).</summary>
    Public Function Exec(ByVal command As String) As Win32_Process
        Return New Win32_Process(CommandLine.Start(command))
    End Function

    ''' <summary>Starts a command line; when waitOnReturn is True, waits for it and returns its exit code.</summary>
    Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
        Dim p As Process = CommandLine.Start(command)
        If Not waitOnReturn Then Return 0
        p.WaitForExit()
        Return p.ExitCode
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>WScript.Network: the computer's name.</summary>
<ProgId("WScript.Network")>
Public Class WshNetwork
    Implements IDisposable

    Public ReadOnly Property ComputerName As String
        Get
            Return Environment.MachineName
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>Starts Windows-style command lines on this machine.</summary>
Friend Module CommandLine

    ''' <summary>
    ''' Splits off the program as Windows does: a quoted first part, or else the shortest run of
    ''' space-separated words that names an existing file. Backslashes become "/". As on Windows, a
    ''' document starts by its file type's HKEY_CLASSES_ROOT\&lt;type&gt;\shell\open\command, and a program
    ''' named without a folder by its App Paths entry (both from Mono's registry). A .exe file is a
    ''' program of this project and runs through mono.
    ''' </summary>
    Friend Function Start(ByVal command As String) As Process
        Dim program As String
        Dim arguments As String
        command = command.Trim()
        If command.StartsWith("""") Then
            Dim close As Integer = command.IndexOf(""""c, 1)
            program = command.Substring(1, close - 1)
            arguments = command.Substring(close + 1).Trim()
        Else
            Dim words As String() = command.Split(" "c)
            Dim n As Integer = 1
            Do While n < words.Length AndAlso Not File.Exists(ToPath(String.Join(" ", words, 0, n)))
                n += 1
            Loop
            If Not File.Exists(ToPath(String.Join(" ", words, 0, n))) Then n = 1
            program = String.Join(" ", words, 0, n)
            arguments = String.Join(" ", words, n, words.Length - n)
        End If
        program = ToPath(program)
        Dim fileType As Object = Microsoft.Win32.Registry.GetValue("HKEY_CLASSES_ROOT\" & Path.GetExtension(program), "", Nothing)
        Dim open As Object = If(fileType Is Nothing, Nothing, Microsoft.Win32.Registry.GetValue("HKEY_CLASSES_ROOT\" & CStr(fileType) & "\shell\open\command", "", Nothing))
        If open IsNot Nothing AndAlso File.Exists(program) Then Return Start(CStr(open).Replace("%1", program) & " " & arguments)
        If Not program.Contains(Path.DirectorySeparatorChar) AndAlso Not File.Exists(program) Then
            program = If(CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & program, "", Nothing)), program)
        End If
        Dim info As ProcessStartInfo
        If program.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(program) Then
            info = New ProcessStartInfo("mono", """" & program & """ " & arguments)
        Else
            info = New ProcessStartInfo(program, arguments)
        End If
        info.UseShellExecute = False
        Return Process.Start(info)
    End Function

    Friend Function ToPath(ByVal windowsPath As String) As String
        Return windowsPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function
End Module

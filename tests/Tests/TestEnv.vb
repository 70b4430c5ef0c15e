Imports System.IO
Imports Microsoft.Win32

' Points the code at this machine for the tests: %ALLUSERSPROFILE%, %APPDATA%, %ProgramFiles% and
' %ProgramW6432% at folders under one temporary root, and the reader stand-in (built beside the
' tests) at the install path that the registry names.
Public Module TestEnv
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fenletra-tests-" & Process.GetCurrentProcess().Id)
    Public Const ReaderKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Acrobat Reader\DC\InstallPath"
    Private _ready As Boolean

    Public Sub Setup()
        If _ready Then Return
        For Each name As String In {"ALLUSERSPROFILE", "APPDATA", "ProgramFiles", "ProgramW6432"}
            Directory.CreateDirectory(Path.Combine(Root, name))
            Environment.SetEnvironmentVariable(name, Path.Combine(Root, name))
        Next
        Registry.SetValue(ReaderKey, "", AppDomain.CurrentDomain.BaseDirectory)
        _ready = True
    End Sub

    ''' <summary>A new empty folder under the root.</summary>
    Public Function NewFolder() As String
        Setup()
        Dim folder As String = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A new PDF file in a new folder.</summary>
    Public Function NewPdf() As String
        Dim file As String = Path.Combine(NewFolder(), "doc.pdf")
        System.IO.File.WriteAllText(file, "%PDF-1.4 test")
        Return file
    End Function

    ''' <summary>Ends every running reader, as its user would, through WMI.</summary>
    Public Sub EndReaders()
        For Each p As Object In New WindowsComponents.SWbemLocator().ConnectServer().ExecQuery("Select * From Win32_Process WHERE name='AcroRd32.exe'")
            p.Terminate()
        Next
    End Sub

    ''' <summary>Runs the action and gives back what it printed (message boxes included).</summary>
    Public Function Printed(ByVal action As Action) As String
        Dim saved As TextWriter = Console.Out
        Dim writer As New StringWriter
        Console.SetOut(writer)
        Try
            action()
        Finally
            Console.SetOut(saved)
        End Try
        Return writer.ToString()
    End Function

    ''' <summary>Waits up to the given seconds for the condition.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Return False
            Threading.Thread.Sleep(100)
        Loop
        Return True
    End Function
End Module

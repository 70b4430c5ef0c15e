' Stand-in for the Windows component "WbemScripting.SWbemLocator" (WMI): the WQL forms that the code
' sends, answered from this machine: Win32_BIOS (serial number), Win32_Processor (family),
' Win32_Process by name or by ProcessId, with Terminate.
Imports System.Text.RegularExpressions

<ProgId("WbemScripting.SWbemLocator")>
Public Class SWbemLocator
    Implements IDisposable

    Public Function ConnectServer(Optional ByVal server As String = ".", Optional ByVal nameSpace_ As String = "root\cimv2") As SWbemServices
        Return New SWbemServices()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class SWbemServices

    Public Function ExecQuery(ByVal query As String) As List(Of Object)
        Dim m As Match = Regex.Match(query, "^\s*select\s+\*\s+from\s+(\w+)\s*(?:where\s+(\w+)\s*=\s*(.+?))?\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New ArgumentException("Invalid query: " & query)
        Dim result As New List(Of Object)
        Select Case m.Groups(1).Value.ToLowerInvariant()
            Case "win32_bios"
                result.Add(New Win32_BIOS())
            Case "win32_processor"
                result.Add(New Win32_Processor())
            Case "win32_process"
                Dim field As String = m.Groups(2).Value.ToLowerInvariant()
                Dim value As String = m.Groups(3).Value.Trim()
                For Each p As Process In Process.GetProcesses()
                    Dim item As New Win32_Process(p)
                    If item.HasEnded Then Continue For
                    If (field = "processid" AndAlso CStr(item.ProcessId) = value) _
                       OrElse (field = "name" AndAlso String.Equals("'" & item.Name.Replace("\", "\\").Replace("'", "\'") & "'", value, StringComparison.OrdinalIgnoreCase)) Then
                        result.Add(item)
                    End If
                Next
            Case Else
                Throw New ArgumentException("Invalid class: " & m.Groups(1).Value)
        End Select
        Return result
    End Function
End Class

''' <summary>The machine's serial number: the firmware's, else the machine id that the system gives it.</summary>
Public Class Win32_BIOS
    Public ReadOnly Property SerialNumber As String
        Get
            For Each source As String In {"/sys/class/dmi/id/product_serial", "/etc/machine-id", "/var/lib/dbus/machine-id"}
                Try
                    Dim text As String = File.ReadAllText(source).Trim()
                    If text <> "" Then Return text
                Catch ex As Exception
                End Try
            Next
            Return ""
        End Get
    End Property
End Class

''' <summary>The first processor's family number, as /proc/cpuinfo gives it.</summary>
Public Class Win32_Processor
    Public ReadOnly Property Family As Integer
        Get
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                If line.StartsWith("cpu family") Then Return CInt(line.Split(":"c)(1).Trim())
            Next
            Return 0
        End Get
    End Property
End Class

''' <summary>A running process (also what WScript.Shell's Exec hands back); a program run through mono goes by the name of its .exe file.</summary>
Public Class Win32_Process
    Private ReadOnly _process As Process

    Friend Sub New(ByVal p As Process)
        _process = p
    End Sub

    Public ReadOnly Property ProcessId As Integer
        Get
            Return _process.Id
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Dim args As String() = {}
            Try
                args = File.ReadAllText("/proc/" & _process.Id & "/cmdline").Split(ChrW(0))
            Catch ex As Exception
            End Try
            If args.Length > 1 AndAlso Path.GetFileName(args(0)).StartsWith("mono") Then
                Dim program As String = args.Skip(1).FirstOrDefault(Function(a) a.EndsWith(".exe", StringComparison.OrdinalIgnoreCase))
                If program IsNot Nothing Then Return Path.GetFileName(program)
            End If
            If args.Length > 0 AndAlso args(0) <> "" Then Return Path.GetFileName(args(0))
            Try
                Return _process.ProcessName
            Catch ex As InvalidOperationException
                ' A process that ended while it was being read has no name left.
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>True for a process that has ended, or only waits to be reaped.</summary>
    Friend ReadOnly Property HasEnded As Boolean
        Get
            Try
                Dim stat As String = File.ReadAllText("/proc/" & _process.Id & "/stat")
                Return stat.Substring(stat.LastIndexOf(")"c) + 2, 1) = "Z"
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    ''' <summary>0 when ended; a process already gone answers an error code, as WMI does, not an exception.</summary>
    Public Function Terminate() As Integer
        Try
            _process.Kill()
            Return 0
        Catch ex As InvalidOperationException
            Return 2
        End Try
    End Function
End Class

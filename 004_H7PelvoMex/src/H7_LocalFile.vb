' Wraps local file operations, each method creating its own Scripting.FileSystemObject through COM
' automation and releasing it at the end of its Using block, so no object is shared between calls.
' The saveLog pair builds on this: the three-argument overload formats a tagged message and hands
' it to the one-argument overload, which appends a timestamped line to a daily log file.
Imports System.Runtime.InteropServices.Automation

Public Class H7_LocalFile

    Friend Function CopyLocalPDFFile(ByVal CopyMotoFile As String, ByVal CopySakiFile As String, ByVal Uwagaki As Boolean) As Boolean
        Dim wResult As Boolean = False

        ' Creating the COM object sits outside the Try, so a failure here reaches the caller
        ' instead of yielding False.
        Using fso = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            Try
                ' Returns True only when the source exists and CopyFile completes; Uwagaki is
                ' passed as CopyFile's overwrite flag.
                If fso.FileExists(CopyMotoFile) Then
                    fso.CopyFile(CopyMotoFile, CopySakiFile, Uwagaki)
                    wResult = True
                Else
                    wResult = False
                End If
            Catch ex As Exception
                ' Any copy error, such as an existing destination with Uwagaki False, is swallowed
                ' and reported only as False.
                wResult = False
            End Try
        End Using
        Return wResult
    End Function
    Friend Function GetLocalPDFFiles(ByVal FolderPath As String) As String()
        Dim oFiles As New List(Of String)()

        Using oFSO = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            ' GetFolder is not guarded, so a missing folder raises an exception to the caller.
            Dim oFolder = oFSO.GetFolder(FolderPath)

            ' Collects every file's bare name, without its folder and without filtering by
            ' extension.
            For Each oFile In oFolder.Files
                oFiles.Add(oFile.Name)
            Next
        End Using

        Return oFiles.ToArray()
    End Function
    Friend Function FileExists(ByVal TaisyoFilePath As String) As Boolean
        Dim wResult As Boolean = False

        Using fso = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            wResult = fso.FileExists(TaisyoFilePath)
        End Using
        Return wResult
    End Function
    Friend Function FolderExists(ByVal TaisyoFolderPath As String) As Boolean
        Dim wResult As Boolean = False

        Using fso = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            wResult = fso.FolderExists(TaisyoFolderPath)
        End Using
        Return wResult
    End Function
    Friend Function Combine(ByVal TaisyoFolderPath As String, TaisyoFilePath As String) As String
        Dim wResult As String
        Using fso = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            ' BuildPath adds a separator only when needed, e.g. ("C:\Docs", "a.pdf") gives
            ' "C:\Docs\a.pdf".
            wResult = fso.BuildPath(TaisyoFolderPath, TaisyoFilePath)
        End Using
        Return wResult
    End Function
    Friend Function GetExtension(ByVal TaisyoFilePath As String) As String
        Dim wResult As String
        Using fso = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            ' GetExtensionName returns the extension without its dot, e.g. "pdf" for "report.pdf".
            wResult = fso.GetExtensionName(TaisyoFilePath)
        End Using
        Return wResult
    End Function

    ''' <summary>
    ''' Writes only when blnDebug is set, to one file per day named PelvoMex, the yyyyMMdd date and
    ''' ".log"; always returns True.
    ''' </summary>
    Friend Function saveLog(ByVal logContent As String) As Boolean
        Dim app As App = Application.Current
        Dim sb As New System.Text.StringBuilder("")
        Dim filepath As String

        sb.Append("PelvoMex")
        sb.Append(Microsoft.VisualBasic.Today.ToString("yyyyMMdd"))
        sb.Append(".log")

        If app.blnDebug Then
            If Not FolderExists(System.IO.Path.Combine(app.appDataPath, "Log")) Then
                'フォルダが存在しない場合
                Try
                    System.IO.Directory.CreateDirectory(System.IO.Path.Combine(app.appDataPath, "Log"))
                    filepath = System.IO.Path.Combine(app.appDataPath, "Log", sb.ToString)
                Catch ex As Exception
                    ' If the Log folder cannot be created, the log goes directly into appDataPath
                    ' instead.
                    filepath = System.IO.Path.Combine(app.appDataPath, sb.ToString)
                End Try
            Else
                filepath = System.IO.Path.Combine(app.appDataPath, "Log", sb.ToString)
            End If

            ' Each entry is one line: the current time, a semicolon, then the content; write
            ' failures are ignored so logging never interrupts the caller.
            Try
                '一定期間のログを残すやり方が不明 ==> 仕方ないので日付付ファイルを追加していく
                System.IO.File.AppendAllText(filepath, _
                                             Microsoft.VisualBasic.Now.ToString + _
                                             ";" + _
                                             logContent + _
                                             vbCrLf)
            Catch ex As Exception

            End Try
        End If
        Return True
    End Function
    Friend Function saveLog(ByVal strClassName As String, ByVal strMethodName As String, ByVal logContent As String) As Boolean
        Dim sb As New System.Text.StringBuilder
        sb.Clear()
        sb.Append("{")
        ' A blank class name drops both the name and its dot, e.g. ("", "Load", "done") gives
        ' "{Load}:done", while ("Menu", "Load", "done") gives "{Menu.Load}:done".
        If String.IsNullOrWhiteSpace(strClassName) Then
        Else
            sb.Append(strClassName)
            sb.Append(".")
        End If
        sb.Append(strMethodName)
        sb.Append("}:")
        sb.Append(logContent)

        ' Delegates to the one-argument overload, so its debug check and daily file apply here
        ' too.
        Return saveLog(sb.ToString)
    End Function
End Class

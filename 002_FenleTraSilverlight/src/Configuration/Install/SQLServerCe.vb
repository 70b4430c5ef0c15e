Imports System.Runtime.InteropServices.Automation
Imports System.Windows
Imports FenleTra.Silverlight.IO
Imports FenleTra.Silverlight.Windows
Imports FenleTra.Silverlight.Net
Imports FenleTra.Silverlight.Security
Imports System.Reflection

Namespace Configuration.Install
    Public Class SQLServerCe

        ''' <summary>
        ''' SQLServerCe がインストールされているのか？
        ''' </summary>
        Public Function checkInstall(ByVal intBit As Integer) As Boolean
            Dim sFileName As String
            ' Created before the Select, so COM automation must be available even when intBit is
            ' neither 32 nor 64.
            Dim objWshShell = AutomationFactory.CreateObject("WScript.Shell")

            Select Case intBit
                Case 32
                    ' For a 32-bit process on 64-bit Windows, %ProgramFiles% resolves to the x86
                    ' Program Files folder.
                    sFileName = objWshShell.ExpandEnvironmentStrings("%ProgramFiles%") & "\Microsoft SQL Server Compact Edition\v3.5\System.Data.SqlServerCe.Entity.dll"
                Case 64
                    ' %ProgramW6432% names the native 64-bit Program Files folder, whatever the
                    ' bitness of the calling process.
                    sFileName = objWshShell.ExpandEnvironmentStrings("%ProgramW6432%") & "\Microsoft SQL Server Compact Edition\v3.5\System.Data.SqlServerCe.Entity.dll"
                Case Else
                    Return False
            End Select

            Using objFSO = AutomationFactory.CreateObject("Scripting.FileSystemObject")
                ' True only if that one runtime file exists; any other intBit has already returned
                ' False above.
                Return objFSO.FileExists(sFileName)
            End Using
        End Function

        ''' <summary>
        ''' Raised only from the download handler, so it fires only when a download was started, and
        ''' callers must be subscribed by the time that download completes.
        ''' </summary>
        Public Event _InstallCompleted(ByVal success As Boolean)

        ''' <summary>
        ''' SQLServerCe がインストールされていない場合、インストール
        ''' </summary>
        ''' <param name="assembly">呼び元のassembly</param>
        Public Function install_SQLServerCe(ByVal intBit As Integer, ByVal assembly As Assembly) As Boolean

            Dim objWshShell = AutomationFactory.CreateObject("WScript.Shell")
            Dim myDocument As String

            Dim objDirectory As New IO.Directory
            ' The installer is saved in this folder, which is derived from the caller's assembly,
            ' and is deleted after it runs.
            myDocument = objDirectory.getAllUsersDataPath(assembly, "")

            Dim msi_File As String
            Select Case intBit
                Case 32
                    msi_File = "SSCERuntime_x86-JPN.msi"
                Case 64
                    msi_File = "SSCERuntime_x64-JPN.msi"
                Case Else
                    Return False
            End Select

            Dim objDownLoadData As New DownLoadData()
            If Not checkInstall(intBit) Then


                ' Replaces the path of the host's source with /Install/ plus the installer name
                ' and keeps scheme, host and port; e.g. a source path of /ClientBin/App.xap
                ' becomes /Install/SSCERuntime_x64-JPN.msi for 64.
                objDownLoadData.uri = Application.Current.Host.Source.AbsoluteUri.Replace(Application.Current.Host.Source.AbsolutePath, "/Install/" & msi_File)
                objDownLoadData.destPath = System.IO.Path.Combine(myDocument, msi_File)
                objDownLoadData.cacheMode = False

                Dim objDownLoad As New FenleTra.Silverlight.Net.DownLoad(1)
                AddHandler objDownLoad._OpenReadCompleted, New FenleTra.Silverlight.Net.DownLoad_Base._OpenReadCompletedEventHandler(
                    Sub(s, args, completed)
                        ' Runs the downloaded installer and waits for it to exit, so the delete
                        ' and the recheck below happen only after installation ends.
                        objWshShell.Run("""" & objDownLoadData.destPath & """", ShowCmd.Show, True)

                        Using objFSO = AutomationFactory.CreateObject("Scripting.FileSystemObject")
                            objFSO.DeleteFile(objDownLoadData.destPath, True)

                            If Not checkInstall(intBit) Then
                                ' If the runtime is still missing, opens the installer's download
                                ' address in a browser and waits, then reports failure.
                                objWshShell.Run("IEXPLORE.EXE """ & objDownLoadData.uri & """", ShowCmd.Show, True)
                                RaiseEvent _InstallCompleted(False)
                            Else
                                RaiseEvent _InstallCompleted(True)
                            End If
                        End Using
                    End Sub
                )
                objDownLoad.downloadSingleFile(objDownLoadData)

            End If

            ' True means only that intBit was valid: when the runtime is already installed no
            ' event is raised, and otherwise the outcome arrives later through _InstallCompleted.
            Return True

        End Function

    End Class
End Namespace

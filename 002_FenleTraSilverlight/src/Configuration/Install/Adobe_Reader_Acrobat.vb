Imports System.Runtime.InteropServices.Automation
Imports System.Windows
Imports FenleTra.Silverlight.IO
Imports FenleTra.Silverlight.Windows
Imports FenleTra.Silverlight.Net
Imports FenleTra.Silverlight.Security

Namespace Configuration.Install
    Public Class Adobe_Reader_Acrobat

        ''' <summary>
        ''' Adobe ReaderまたはAcrobatがインストールされているのか？
        ''' </summary>
        Public Function checkInstall(ByVal intBit As Integer) As String

            ' The log gets one line for each registry key tried, so it shows which versions were
            ' found, which lacked the executable and which could not be read.
            Dim objLog As New Log
            Dim InstallFile As String = ""

            'Adobe Readerのインストールパスを取得
            Try

                ' Needs COM automation; if that is unavailable this call throws, and the outer
                ' handler shows a message box and the method returns an empty path.
                Dim objWshShell = AutomationFactory.CreateObject("WScript.Shell")


                '2017年12月現在の最新版から遡ってレジストリを確認
                Dim listVer As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()
                ' Versions are tried in list order and the first one whose install folder holds
                ' the executable wins, so this order decides which install is picked when several
                ' exist.
                listVer.Add("2019")
                listVer.Add("2018")
                listVer.Add("2017")
                listVer.Add("DC")
                listVer.Add("2015")
                listVer.Add("11.0")
                listVer.Add("10.0")
                listVer.Add("12.0")
                listVer.Add("9.0")
                listVer.Add("8.0")
                listVer.Add("7.0")
                listVer.Add("6.0")


                'Adobe_Reader
                For Each txtVer As String In listVer
                    Try
                        ' The trailing backslash makes RegRead return the default value of the
                        ' InstallPath key; a missing key throws, and the inner handler logs it and
                        ' moves on to the next version.
                        InstallFile = objWshShell.regread("HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Acrobat Reader\" & txtVer & "\InstallPath\")
                        ' In VB, comparing a String to Nothing is also true for an empty string,
                        ' so an empty registry value counts as missing.
                        If InstallFile = Nothing Then
                            objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Acrobat Reader\" & txtVer & "\InstallPath\ が無い")
                        Else
                            objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Acrobat Reader\" & txtVer & "\InstallPath\ が有る")
                            If System.IO.File.Exists(InstallFile & "\AcroRd32.exe") Then
                                objLog.saveLog("Reader checkInstall " & InstallFile & "\AcroRd32.exe　が有る")
                                ' Turns the folder into the full executable path that the method
                                ' returns.
                                InstallFile = InstallFile & "\AcroRd32.exe"
                                Exit For
                            Else
                                objLog.saveLog("Reader checkInstall " & InstallFile & "\AcroRd32.exe　が無い")
                                ' Cleared so that a folder without the executable is never
                                ' returned and the second registry tree is still searched.
                                InstallFile = ""
                            End If

                        End If
                    Catch ex As Exception
                        objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Acrobat Reader\" & txtVer & "\InstallPath\ アクセスエラー")
                    End Try
                Next


                ' The second registry tree, which has its own executable name, is searched in the
                ' same version order only when the first search ended with an empty path.
                If Trim(InstallFile) = "" Then
                    'Adobe Acrobat
                    For Each txtVer As String In listVer
                        Try
                            InstallFile = objWshShell.regread("HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Adobe Acrobat\" & txtVer & "\InstallPath\")
                            If InstallFile = Nothing Then
                                objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Adobe Acrobat\" & txtVer & "\InstallPath\ が無い")
                            Else
                                objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Adobe Acrobat\" & txtVer & "\InstallPath\ が有る")
                                If System.IO.File.Exists(InstallFile & "\Acrobat.exe") Then
                                    objLog.saveLog("Reader checkInstall " & InstallFile & "\Acrobat.exe　が有る")
                                    InstallFile = InstallFile & "\Acrobat.exe"
                                    Exit For
                                Else
                                    objLog.saveLog("Reader checkInstall " & InstallFile & "\Acrobat.exe　が無い")
                                    InstallFile = ""
                                End If
                            End If
                        Catch ex As Exception
                            objLog.saveLog("Reader checkInstall  HKEY_LOCAL_MACHINE\SOFTWARE\Adobe\Adobe Acrobat\" & txtVer & "\InstallPath\ アクセスエラー")
                        End Try
                    Next

                End If
            Catch ex As Exception
                MessageBox.Show("Adobe ReaderまたはAcrobatのインストールパスの取得に失敗しました。" & vbCrLf & vbCrLf & ex.Message.ToString())
            End Try


            ' Returns the full path of the executable that was found, or an empty string when none
            ' was found or automation failed; intBit does not affect the search.
            Return InstallFile

        End Function


    End Class
End Namespace

Imports System.Runtime.InteropServices.Automation
Imports System.Windows

Namespace Diagnostics

    Public Class Process


        ''' <summary>
        ''' 実行状態かどうか調べる
        ''' </summary>
        ''' <param name="strFileName">プロセスが実行中のファイル名 拡張子.exeまで含む</param>
        Public Function During_execution(ByVal strFileName As String) As Boolean

            Try

                ' Queries WMI for running processes; this needs COM automation, and any failure
                ' shows a message box and falls through to False.
                Dim objLocator = AutomationFactory.CreateObject("WbemScripting.SWbemLocator")
                Dim objService = objLocator.ConnectServer()

                ' Backslashes and single quotes in the name are escaped for the WQL string
                ' literal; the name must include the .exe extension.
                Dim objEnumItems = objService.ExecQuery("SELECT * FROM win32_process WHERE name='" & Replace(Replace(strFileName, "\", "\\"), "'", "\'") & "'") ' 取得するプロセス名"cmd.exe" Excelプロセスの場合 "EXCEL.exe"
                ' Returns True on the first match without looking at any further matches.
                For Each objItem In objEnumItems
                    '動作中のプロセスが見つかった
                    Return True
                Next

            Catch ex As Exception
                MessageBox.Show(ex.ToString, "プロセス名取得失敗", MessageBoxButton.OK)
            End Try

            '動作中のプロセスが無い
            Return False

        End Function


    End Class

End Namespace

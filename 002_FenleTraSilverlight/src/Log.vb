' Appends time-stamped lines to a log file in the user's Documents folder only while blnDebug is
' True; the field starts False and no member changes it, so saveLog returns True without writing.
Imports System.Xml.Linq, System.IO
Imports System.Windows
Public Class Log

    Dim blnDebug As Boolean = False
    ''' <summary>
    ''' ログを取得する
    ''' </summary>
    ''' <param name="logContent">ログ内容 テキスト化されるときは、"logContent"となる</param>
    ''' <remarks></remarks>
    Friend Function saveLog(ByVal logContent As String) As Boolean
        If blnDebug = True Then
            Dim filePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DrametoBookViewer.log")

            Try
                File.AppendAllText(filePath, DateAndTime.Now & ":" & logContent & vbCrLf)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If
        Return True
    End Function

End Class

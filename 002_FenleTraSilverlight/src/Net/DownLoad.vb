' Downloads one file per call with WebClient and writes it to disk through an ADODB.Stream COM
' object. DownloadFile subscribes the completion handler and starts an asynchronous read, passing
' the DownLoadData item as user state so the handler knows the destination. The handler
' unsubscribes first, writes the bytes or marks the error, then calls the inherited downloadNext
' with the same item.
Imports System.Net
Imports System.Runtime.InteropServices.Automation
Namespace Net

    Public Class DownLoad
        Inherits DownLoad_Base

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="connectionCont"></param>
        ''' <remarks></remarks>

        Public Sub New(ByVal connectionCont As Integer)
            _connectionCont = connectionCont
        End Sub

        ''' <summary>
        ''' ダウンロード実行処理
        ''' </summary>
        ''' <param name="wc"></param>
        ''' <param name="uri"></param>
        ''' <param name="DownLoadList"></param>
        ''' <remarks></remarks>
        Protected Overrides Sub DownloadFile(ByRef wc As WebClient, ByVal uri As System.Uri, ByVal DownLoadList As DownLoadData)
            ' Attached per call and removed in wc_OpenReadCompleted or cancelDownloadHandler; a
            ' reused WebClient that kept an earlier subscription would run the handler once per
            ' attachment.
            AddHandler wc.OpenReadCompleted, AddressOf wc_OpenReadCompleted
            wc.OpenReadAsync(uri, DownLoadList)
        End Sub

        ''' <summary>
        ''' ダウンロードが完了したときの処理
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub wc_OpenReadCompleted(ByVal sender As System.Object, ByVal e As System.Net.OpenReadCompletedEventArgs)
            Dim wc As WebClient = TryCast(sender, WebClient)
            Dim DownLoadList As DownLoadData = TryCast(e.UserState, DownLoadData)

            RemoveHandler wc.DownloadProgressChanged, AddressOf wc_DownloadProgressChanged
            RemoveHandler wc.OpenReadCompleted, AddressOf wc_OpenReadCompleted

            ' On error nothing is written and flgError marks the item, yet downloadNext is still
            ' called below.
            If Not e.Error Is Nothing Then
                DownLoadList.flgError = True
            Else

                Using objStream As Object = AutomationFactory.CreateObject("ADODB.Stream")

                    'adovars.vb 内ちゅう出 
                    'adTypeBinary = 1
                    'adTypeText = 2

                    'can input from Binary
                    objStream.Type = 1

                    'stream open
                    objStream.Open()

                    ' The whole response is buffered in memory, sized from e.Result.Length, and
                    ' filled by a single Read call before being written.
                    Dim byteBuf(e.Result.Length - 1) As Byte

                    e.Result.Read(byteBuf, 0, CType(e.Result.Length, Integer))
                    e.Result.Close()

                    'write the stream to the binary stream
                    objStream.Write(byteBuf)

                    'file output 
                    'adSaveChangeOverWrite = 2
                    objStream.SaveToFile(DownLoadList.destPath, 2)

                End Using

            End If

            '次のダウンロード実行へ
            downloadNext(DownLoadList)


        End Sub

        ''' <summary>
        ''' Counterpart of the AddHandler in DownloadFile, removing only the completion handler.
        ''' </summary>
        Protected Overrides Sub cancelDownloadHandler(ByRef wc As WebClient)
            RemoveHandler wc.OpenReadCompleted, AddressOf wc_OpenReadCompleted
        End Sub

    End Class
End Namespace

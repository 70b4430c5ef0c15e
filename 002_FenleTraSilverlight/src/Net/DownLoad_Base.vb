Imports System.Net

Namespace Net

    ''' <summary>
    ''' ダウンロードする1ファイルの情報
    ''' </summary>
    Public Class DownLoadData
        ''' <summary>ダウンロード元のURI</summary>
        Public uri As String
        ''' <summary>保存先のパス</summary>
        Public destPath As String
        ''' <summary>False ならキャッシュを使わない</summary>
        Public cacheMode As Boolean = True
        ''' <summary>ダウンロードに失敗したら True</summary>
        Public flgError As Boolean
    End Class

    ''' <summary>
    ''' ダウンロードの順番待ちと同時接続数を管理する基底クラス
    ''' 1ファイルの完了ごとに _OpenReadCompleted を発生させ、次のファイルを開始する。
    ''' </summary>
    Public MustInherit Class DownLoad_Base

        ''' <summary>同時に接続する数</summary>
        Protected _connectionCont As Integer = 1

        ''' <summary>
        ''' FIFO of items not yet started. Locking this queue guards both collections.
        ''' </summary>
        Private ReadOnly _waiting As New Queue(Of DownLoadData)
        ''' <summary>
        ''' Maps each running item to its client. DownLoadData does not override Equals, so items
        ''' are compared by reference.
        ''' </summary>
        Private ReadOnly _running As New Dictionary(Of DownLoadData, WebClient)

        ''' <summary>
        ''' 1ファイルのダウンロード完了(失敗も含む)
        ''' </summary>
        ''' <param name="sender">DownLoad</param>
        ''' <param name="e">完了したファイル。失敗なら flgError が True</param>
        ''' <param name="completed">待ちも実行中も無くなったら True</param>
        Public Delegate Sub _OpenReadCompletedEventHandler(ByVal sender As Object, ByVal e As DownLoadData, ByVal completed As Boolean)
        ''' <summary>
        ''' Raised once for every file, whether it succeeded or failed; completed is True only on
        ''' the completion that leaves both the queue and the running set empty.
        ''' </summary>
        Public Event _OpenReadCompleted As _OpenReadCompletedEventHandler

        ''' <summary>
        ''' An implementation must end by calling downloadNext with the same DownLoadData, because
        ''' only that call frees the item's slot; otherwise the queue stops moving.
        ''' </summary>
        Protected MustOverride Sub DownloadFile(ByRef wc As WebClient, ByVal uri As System.Uri, ByVal DownLoadList As DownLoadData)
        Protected MustOverride Sub cancelDownloadHandler(ByRef wc As WebClient)

        ''' <summary>
        ''' 1ファイルをダウンロード待ちに加え、接続数に空きがあれば開始する
        ''' </summary>
        Public Sub downloadSingleFile(ByVal DownLoadList As DownLoadData)
            SyncLock _waiting
                _waiting.Enqueue(DownLoadList)
            End SyncLock
            ' If a slot is free, startWaiting may start this file at once on the calling thread.
            startWaiting()
        End Sub

        ''' <summary>
        ''' 1ファイルの完了を通知し、次のダウンロードへ
        ''' </summary>
        Protected Sub downloadNext(ByVal DownLoadList As DownLoadData)
            Dim completed As Boolean
            SyncLock _waiting
                _running.Remove(DownLoadList)
                ' For example, with one connection and two files, the first completion sees one
                ' file still waiting and reports False; the second reports True.
                completed = _waiting.Count = 0 AndAlso _running.Count = 0
            End SyncLock
            ' The event is raised outside the lock, and before the next file is started.
            RaiseEvent _OpenReadCompleted(Me, DownLoadList, completed)
            startWaiting()
        End Sub

        ''' <summary>DownLoad が完了時に外すハンドラ (進捗は使わない)</summary>
        Protected Sub wc_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        End Sub

        Private Sub startWaiting()
            Do
                Dim DownLoadList As DownLoadData
                Dim wc As WebClient
                SyncLock _waiting
                    ' Math.Max keeps at least one connection even if _connectionCont is 0 or
                    ' negative.
                    If _waiting.Count = 0 OrElse _running.Count >= Math.Max(_connectionCont, 1) Then Exit Do
                    DownLoadList = _waiting.Dequeue()
                    wc = New BufferingWebClient
                    ' The client is registered while the lock is held, so startWaiting calls
                    ' running at the same time cannot exceed the limit; DownloadFile is called
                    ' outside the lock.
                    _running.Add(DownLoadList, wc)
                End SyncLock
                Dim strUri As String = DownLoadList.uri
                If Not DownLoadList.cacheMode Then
                    'キャッシュを避けるため時刻をクエリに付ける
                    strUri &= If(strUri.Contains("?"), "&", "?") & "nocache=" & DateTime.Now.Ticks
                End If
                DownloadFile(wc, New System.Uri(strUri), DownLoadList)
            Loop
        End Sub

        ''' <summary>
        ''' 応答を全て読み込んでから OpenReadCompleted を発生させる WebClient
        ''' (プラグインの WebClient と同じく、e.Result の Length が読める)
        ''' </summary>
        Private Class BufferingWebClient
            Inherits WebClient

            Protected Overrides Function GetWebResponse(ByVal request As WebRequest) As WebResponse
                ' Both the synchronous and the asynchronous paths wrap their response, so every
                ' response is buffered.
                Return New BufferedResponse(MyBase.GetWebResponse(request))
            End Function

            Protected Overrides Function GetWebResponse(ByVal request As WebRequest, ByVal result As System.IAsyncResult) As WebResponse
                Return New BufferedResponse(MyBase.GetWebResponse(request, result))
            End Function
        End Class

        Private Class BufferedResponse
            Inherits WebResponse

            Private ReadOnly _response As WebResponse
            Private ReadOnly _data As Byte()

            Public Sub New(ByVal response As WebResponse)
                _response = response
                ' The whole body is read into memory here, before any caller sees the response;
                ' the network stream is closed once it has been copied.
                Using s As System.IO.Stream = response.GetResponseStream(), m As New System.IO.MemoryStream
                    s.CopyTo(m)
                    _data = m.ToArray()
                End Using
            End Sub

            Public Overrides Function GetResponseStream() As System.IO.Stream
                ' Each call returns a new read-only stream over the same buffer, so the body can
                ' be read more than once.
                Return New System.IO.MemoryStream(_data, False)
            End Function

            Public Overrides Property ContentLength As Long
                Get
                    ' Reports the number of bytes actually buffered, not the header value; the
                    ' setter ignores what it is given.
                    Return _data.Length
                End Get
                Set(ByVal value As Long)
                End Set
            End Property

            Public Overrides Property ContentType As String
                Get
                    Return _response.ContentType
                End Get
                Set(ByVal value As String)
                End Set
            End Property

            Public Overrides ReadOnly Property Headers As WebHeaderCollection
                Get
                    Return _response.Headers
                End Get
            End Property

            Public Overrides ReadOnly Property ResponseUri As System.Uri
                Get
                    Return _response.ResponseUri
                End Get
            End Property

            Public Overrides Sub Close()
                ' Closes the wrapped response; the buffered bytes are still there afterwards.
                _response.Close()
            End Sub
        End Class

    End Class
End Namespace

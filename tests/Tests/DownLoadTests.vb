Imports System.IO
Imports System.Net
Imports FenleTra.Silverlight.Net

' 002 DownLoad: a file fetched from a web server on this machine, then the completion event; a
' failed download is flagged and writes nothing.
Public Class DownLoadTests

    ''' <summary>
    ''' Answers each request on a background thread until listener.Stop makes GetContext throw,
    ''' which the empty Catch turns into the end of the loop; the port is picked at random between
    ''' 20000 and 39999.
    ''' </summary>
    Friend Shared Function Serve(ByVal body As Byte(), Optional ByVal served As String = "/file.bin") As HttpListener
        Dim listener As New HttpListener
        Dim port As Integer = New Random().Next(20000, 40000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Threading.ThreadPool.QueueUserWorkItem(
            Sub()
                Try
                    Do
                        Dim ctx As HttpListenerContext = listener.GetContext()
                        ' Only the served path gets the body; any other path, such as missing.bin
                        ' in the failure test, gets 404.
                        If ctx.Request.Url.AbsolutePath = served Then
                            ctx.Response.OutputStream.Write(body, 0, body.Length)
                        Else
                            ctx.Response.StatusCode = 404
                        End If
                        ctx.Response.Close()
                    Loop
                Catch ex As Exception
                End Try
            End Sub)
        Return listener
    End Function

    ''' <summary>
    ''' Runs one download into a fresh folder and blocks until _OpenReadCompleted fires, for at most
    ''' 10 seconds, handing back the event's third argument through completed.
    ''' </summary>
    Private Shared Function Fetch(ByVal listener As HttpListener, ByVal name As String, ByRef completed As Boolean) As DownLoadData
        Dim data As New DownLoadData With {
            .uri = listener.Prefixes.First() & name,
            .destPath = Path.Combine(TestEnv.NewFolder(), name),
            .cacheMode = False}
        Dim done As New Threading.ManualResetEvent(False)
        ' A VB lambda cannot use a ByRef parameter, so the handler writes this local and it is
        ' copied to completed after the wait.
        Dim all As Boolean
        Dim download As New DownLoad(1)
        AddHandler download._OpenReadCompleted, Sub(s, e, c)
                                                     all = c
                                                     done.Set()
                                                 End Sub
        download.downloadSingleFile(data)
        Assert.True(done.WaitOne(10000))
        completed = all
        Return data
    End Function

    <Fact>
    Public Sub File_is_downloaded_and_completion_is_told()
        ' 20000 bytes whose values run 0 to 250 and repeat, so a byte lost or moved in the copy
        ' breaks the comparison.
        Dim body As Byte() = Enumerable.Range(0, 20000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim listener As HttpListener = Serve(body)
        Try
            Dim completed As Boolean
            Dim data As DownLoadData = Fetch(listener, "file.bin", completed)
            Assert.False(data.flgError)
            Assert.True(completed)
            Assert.Equal(body, File.ReadAllBytes(data.destPath))
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Failed_download_is_flagged_and_writes_nothing()
        ' The request for missing.bin gets 404; the event still fires with True, and the flag, not
        ' an exception, reports the failure.
        Dim listener As HttpListener = Serve({})
        Try
            Dim completed As Boolean
            Dim data As DownLoadData = Fetch(listener, "missing.bin", completed)
            Assert.True(data.flgError)
            Assert.True(completed)
            Assert.False(File.Exists(data.destPath))
        Finally
            listener.Stop()
        End Try
    End Sub
End Class

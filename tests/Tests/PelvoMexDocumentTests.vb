Imports System.IO
Imports Microsoft.Win32
Imports H7_PelvoMex
Imports H7_PelvoMex.Web

' 004 documents and licences: H7_SecurityPDFList through SecurityPDFList and the reader stand-in, with
' the licence server that grants nothing; USBcheck with the release tool stand-in; H7_LocalFile.
Public Class PelvoMexDocumentTests
    Private Const ToolKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\LANMEREX\CALPAC\FL"

    Private Shared Function NewPdf() As String
        Dim file As String = Path.Combine(TestEnv.NewFolder(), "book.pdf")
        System.IO.File.WriteAllText(file, "%PDF-1.4 book")
        Return file
    End Function

    Private Shared Function Book() As ShosekiList
        Return New ShosekiList With {.shosekiID = "S1", .year = 2026, .month = 12, .kubun03 = "A"}
    End Function

    Private Shared Function Placeholders(ByVal app As App) As Integer
        Return app.currentT_Account_License.Concat(New H7_LocalData().get_T_Account_License("")).Count(Function(l) l.accountID = "-999999")
    End Function

    Private Shared Function UsageRows() As List(Of T_Riyorireki)
        Dim gs As New GS_DomainService2
        Return gs.Load(gs.Get_T_RiyorirekiQuery("", "", "", "", "", "", "", "")).Entities.ToList()
    End Function

    <Fact>
    Public Sub Trial_document_gets_a_placeholder_licence_until_its_reader_ends()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Dim list As New H7_SecurityPDFList
        Dim closed As Boolean
        AddHandler list._closedPDFCompletedList, Sub(s, p) closed = True
        Dim pdf As String = NewPdf()
        Assert.True(list.openPDF(pdf, "K1", "tmp.skptaiken.ka", Book()))
        Dim placeholder As T_Account_License = app.currentT_Account_License.Single()
        Assert.Equal({"-999999", "K1", "skptaiken"}, {placeholder.accountID, placeholder.kubun, placeholder.kubun2})
        Assert.Equal(2, Placeholders(app))
        Assert.Equal(1, list.Count_KubunNo("K1"))
        Assert.Equal(1, list.Count_Instance())
        Assert.True(list.OpenPDFListState(pdf))
        Assert.False(list.openPDF(pdf, "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(TestEnv.WaitFor(Function() New FenleTra.Silverlight.Diagnostics.Process().During_execution("AcroRd32.exe"), 10))
        For Each p As Object In New WindowsComponents.SWbemLocator().ConnectServer().ExecQuery("Select * From Win32_Process WHERE name='AcroRd32.exe'")
            p.Terminate()
        Next
        Assert.True(TestEnv.WaitFor(Function() closed, 15))
        Assert.Equal(0, Placeholders(app))
        Assert.Equal(0, list.Count_Instance())
        Assert.Empty(UsageRows())
    End Sub

    <Fact>
    Public Sub Online_document_logs_its_use_while_the_licence_update_is_refused()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Dim list As New H7_SecurityPDFList
        Assert.True(list.openPDF(NewPdf(), "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(list.openPDF(NewPdf(), "K1", "seihin", Book()))
        ' The refused update brings back no licence rows for the account, so its rows go locally too.
        Assert.Equal(0, Placeholders(app))
        Dim row As T_Riyorireki = UsageRows().Single()
        Assert.Equal({"-999999", "S1", "web"}, {row.accountID, row.ShosekiID, row.kubun2})
        Assert.False(row.riyosyuryo.HasValue)
        Assert.Equal(2, list.Count_KubunNo("K1"))
        Assert.True(list.closeAllPDF("K1", ""))
        Assert.Equal(0, list.Count_Instance())
        Assert.False(list.closeAllPDF("", ""))
        Assert.True(list.clearWebLicense())
        Assert.Empty(app.currentT_Account_License)
    End Sub

    <Fact>
    Public Sub Offline_user_logs_nothing_at_the_server()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        app.IsLocalOfflineUser = True
        Dim list As New H7_SecurityPDFList
        Assert.True(list.openPDF(NewPdf(), "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(list.openPDF(NewPdf(), "K1", "seihin", Book()))
        Assert.Equal(2, Placeholders(app))
        Assert.True(list.clearWebLicense())
        ' The trial document closes first while the other of its kubun is open, so its placeholder stays.
        Assert.True(list.closeAllPDF("", ""))
        Assert.Equal(2, Placeholders(app))
        Assert.Empty(UsageRows())
    End Sub

    <Fact>
    Public Sub USBcheck_runs_the_release_tool_which_refuses()
        Dim app As App = PelvoMexStartTests.StartApp(newStore:=False)
        app.dicInstallPath("K1") = "/opt/k1"
        Dim list As New H7_SecurityPDFList
        Registry.SetValue(ToolKey, "Path", AppDomain.CurrentDomain.BaseDirectory)
        Try
            Assert.False(list.USBcheck("K1"))
            Assert.False(list.HasError)
            Assert.False(list.IsAutoKaijoSuccess)
            Assert.Equal("false", File.ReadAllText(Path.Combine(app.appDataPath, "FL_Result.txt")))
            Assert.False(list.USBcheck("K2"))
            Assert.False(list.HasError)
            Registry.SetValue(ToolKey, "Path", TestEnv.NewFolder())
            Assert.False(list.USBcheck("K1", 1))
            Assert.True(list.HasError)
            Assert.Contains("FL_KidouCheck.exe", list.ErrorMessage)
        Finally
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\LANMEREX")
        End Try
    End Sub

    <Fact>
    Public Sub LocalFile_calls_and_the_debug_log()
        Dim app As App = PelvoMexStartTests.StartApp()
        Dim files As New H7_LocalFile
        Dim source As String = NewPdf()
        Dim target As String = Path.Combine(app.appDataPath, "copy.pdf")
        Assert.True(files.CopyLocalPDFFile(source, target, False))
        Assert.False(files.CopyLocalPDFFile(source, target, False))
        Assert.True(files.CopyLocalPDFFile(source, target, True))
        Assert.False(files.CopyLocalPDFFile(source & ".missing", target, True))
        Assert.Equal({"copy.pdf"}, files.GetLocalPDFFiles(app.appDataPath))
        Assert.True(files.FileExists(target))
        Assert.False(files.FolderExists(target))
        Assert.True(files.FolderExists(app.appDataPath))
        Assert.Equal("a\b.pdf", files.Combine("a", "b.pdf"))
        Assert.Equal("pdf", files.GetExtension("x.pdf"))
        Assert.Equal("", files.GetExtension("x"))

        Dim log As String = Path.Combine(app.appDataPath, "Log", "PelvoMex" & Today.ToString("yyyyMMdd") & ".log")
        Assert.True(files.saveLog("quiet"))
        Assert.False(File.Exists(log))
        app.blnDebug = True
        Assert.True(files.saveLog("C", "M", "text"))
        Assert.True(files.saveLog("", "M", "more"))
        Dim lines As String() = File.ReadAllLines(log)
        Assert.EndsWith(";{C.M}:text", lines(0))
        Assert.EndsWith(";{M}:more", lines(1))
    End Sub
End Class

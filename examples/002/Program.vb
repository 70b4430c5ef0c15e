Imports System.Runtime.InteropServices.Automation
Imports FenleTra.Silverlight

' Uses FenleTra.Silverlight as a program would: SkStringMath, ComputerLicense, a PDF opened through
' SecurityPDF and closed, and a file fetched with DownLoad from the address given on the command line.
Module Program
    Sub Main(ByVal args As String())
        Dim math As New SkStringMath.SkStringMath
        Console.WriteLine("Date_Time   : " & math.Date_Time("ggy年M月d日", "2012/02/02"))
        Console.WriteLine("StrSuti     : " & math.StrSuti("円", 1234567))
        Console.WriteLine("有効桁       : " & math.Function_Calculation("有効桁", {"1234", "2", "四捨五入", ""}, 4))

        ' One folder holds the key file, the sample PDF and the download.
        Dim dataPath As String = New IO.Directory().getAllUsersDataPath(GetType(Program).Assembly)
        Console.WriteLine("data path   : " & dataPath)

        ' The key file is saved in the data folder.
        Dim license As New License.ComputerLicense With {._KoyuKeySavePath = dataPath}
        Dim key As String = license.getKoyuKey()
        Console.WriteLine("key         : " & key)
        Console.WriteLine("entry       : " & license.entryComputer(key))
        Console.WriteLine("check       : " & license.checkKoyuKey(license.getKoyukeyFile()))

        Dim pdf As String = System.IO.Path.Combine(dataPath, "sample.pdf")
        ' The file starts with "%PDF-", so it is opened as a PDF.
        System.IO.File.WriteAllText(pdf, "%PDF-1.4 sample")
        ' The _closedPDFCompleted handler sets this event, and the program waits on it later with
        ' a time limit.
        Dim closed As New Threading.ManualResetEvent(False)
        Dim sec As New Security.SecurityPDF(pdf, "1", "", Nothing)
        AddHandler sec._closedPDFCompleted, Sub(s, p) closed.Set()
        Console.WriteLine("openPDF     : " & sec.openPDF())
        ' Gives the reader time to start before checking whether it is running.
        Threading.Thread.Sleep(2000)
        Console.WriteLine("reader runs : " & New Diagnostics.Process().During_execution("AcroRd32.exe"))
        ' The reader is ended as its user would close it; SecurityPDF notices within five seconds.
        Dim wmi As Object = AutomationFactory.CreateObject("WbemScripting.SWbemLocator").ConnectServer()
        ' Every process with that name found through the local WMI connection is ended.
        For Each p In wmi.ExecQuery("Select * From Win32_Process WHERE name='AcroRd32.exe'")
            p.Terminate()
        Next
        ' WaitOne returns True if the event was set within 15 seconds, and False otherwise.
        Console.WriteLine("closed told : " & closed.WaitOne(15000))

        If args.Length > 0 Then
            Dim data As New Net.DownLoadData With {.uri = args(0), .destPath = System.IO.Path.Combine(dataPath, System.IO.Path.GetFileName(New Uri(args(0)).AbsolutePath))}
            Dim done As New Threading.ManualResetEvent(False)
            Dim download As New Net.DownLoad(1)
            ' The handler runs on the first completion, which is the only one for a single file.
            AddHandler download._OpenReadCompleted, Sub(s, e, c) done.Set()
            download.downloadSingleFile(data)
            ' Returns when the file has completed or after 30 seconds, whichever comes first.
            done.WaitOne(30000)
            Console.WriteLine("download    : " & If(data.flgError, "failed", data.destPath & " (" & New System.IO.FileInfo(data.destPath).Length & " bytes)"))
        End If
    End Sub
End Module

Imports System.IO
Imports FenleTra.Silverlight.Security
Imports FenleTra.Silverlight.Configuration.Install

' 002 SecurityPDF: a PDF opened through the reader stand-in, and an .exe, each told when it closed;
' Adobe_Reader_Acrobat.checkInstall and Diagnostics.Process.During_execution on the way.
Public Class SecurityPDFTests

    ''' <summary>
    ''' openPDF copies the original into a new subfolder beside it and opens the copy in the reader.
    ''' When the reader ends, _closedPDFCompleted passes the SecurityPDF as sender, the copy folder
    ''' is removed and the original stays.
    ''' </summary>
    <Fact>
    Public Sub PDF_opens_in_the_reader_and_closing_the_reader_is_told()
        TestEnv.Setup()
        Dim original As String = TestEnv.NewPdf()
        Dim closed As SecurityPDF = Nothing
        Dim sec As New SecurityPDF(original, "K1", "K2", "param")
        AddHandler sec._closedPDFCompleted, Sub(s, p) closed = s
        Assert.True(sec.openPDF())
        ' Assert.Single relies on the original's folder holding no other subfolders before the
        ' open.
        Dim copies As String() = Directory.GetDirectories(Path.GetDirectoryName(original))
        Assert.Single(copies)
        Assert.Single(Directory.GetFiles(copies(0), "*.pdf"))
        Dim process As New FenleTra.Silverlight.Diagnostics.Process
        Assert.True(TestEnv.WaitFor(Function() process.During_execution("AcroRd32.exe"), 10))
        TestEnv.EndReaders()
        Assert.True(TestEnv.WaitFor(Function() closed Is sec, 15))
        Assert.False(Directory.Exists(copies(0)))
        Assert.True(File.Exists(original))
        Assert.False(process.During_execution("AcroRd32.exe"))
    End Sub

    ''' <summary>
    ''' openExe runs the given program itself. Dispose raises the close event before returning,
    ''' since closedParam is checked with no wait, and the process ends afterwards.
    ''' </summary>
    <Fact>
    Public Sub Exe_runs_and_dispose_ends_it_and_tells()
        TestEnv.Setup()
        Dim reader As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AcroRd32.exe")
        Dim closedParam As Object = Nothing
        Dim sec As New SecurityPDF(reader, "", TestEnv.NewPdf(), "exe")
        AddHandler sec._closedPDFCompleted, Sub(s, p) closedParam = p
        Assert.True(sec.openExe())
        Assert.True(TestEnv.WaitFor(Function() New FenleTra.Silverlight.Diagnostics.Process().During_execution("AcroRd32.exe"), 10))
        sec.Dispose()
        Assert.Equal("exe", closedParam)
        Assert.True(TestEnv.WaitFor(Function() Not New FenleTra.Silverlight.Diagnostics.Process().During_execution("AcroRd32.exe"), 10))
    End Sub

    ''' <summary>
    ''' A missing original prints "file not found" and does not open. When the reader key points at
    ''' a folder without the reader, checkInstall(32) returns "" and openPDF fails with a message,
    ''' yet the close event is still raised.
    ''' </summary>
    <Fact>
    Public Sub Missing_original_or_reader_does_not_open()
        TestEnv.Setup()
        Dim missing As String = Path.Combine(TestEnv.NewFolder(), "none.pdf")
        Dim shown As String = TestEnv.Printed(Sub() Assert.False(New SecurityPDF(missing, "", "", Nothing).openPDF()))
        Assert.Contains("file not found", shown)

        ' The reader key's value is read first so the Finally block can restore it for later
        ' tests.
        Dim readerFolder As Object = Microsoft.Win32.Registry.GetValue(TestEnv.ReaderKey, "", Nothing)
        Assert.EndsWith("AcroRd32.exe", New Adobe_Reader_Acrobat().checkInstall(32))
        Microsoft.Win32.Registry.SetValue(TestEnv.ReaderKey, "", TestEnv.NewFolder())
        Try
            Assert.Equal("", New Adobe_Reader_Acrobat().checkInstall(32))
            Dim closed As Boolean
            Dim sec As New SecurityPDF(TestEnv.NewPdf(), "", "", Nothing)
            AddHandler sec._closedPDFCompleted, Sub(s, p) closed = True
            shown = TestEnv.Printed(Sub() Assert.False(sec.openPDF()))
            Assert.Contains("インストールされていない", shown)
            Assert.True(closed)
        Finally
            Microsoft.Win32.Registry.SetValue(TestEnv.ReaderKey, "", readerFolder)
        End Try
    End Sub
End Class

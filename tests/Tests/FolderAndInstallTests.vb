Imports System.IO
Imports Microsoft.Win32
Imports FenleTra.Silverlight.Configuration.Install

' 002 IO.Directory (all-users data path, file list), SQLServerCe (checkInstall, install_SQLServerCe: a
' package downloaded and installed through the Windows Installer stand-in, else opened in the browser).
Public Class FolderAndInstallTests

    ''' <summary>
    ''' getAllUsersDataPath must return a folder under ALLUSERSPROFILE whose name ends with
    ''' FenleTra.Silverlight, create it on the first call, and return the same path again on the
    ''' second call rather than a new one.
    ''' </summary>
    <Fact>
    Public Sub AllUsersDataPath_is_made_once_under_the_profile_and_lists_files()
        TestEnv.Setup()
        Dim folders As New FenleTra.Silverlight.IO.Directory
        Dim assembly As Reflection.Assembly = GetType(FenleTra.Silverlight.Log).Assembly
        Dim dataPath As String = folders.getAllUsersDataPath(assembly)
        Assert.StartsWith(Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), dataPath)
        Assert.EndsWith("FenleTra.Silverlight", dataPath)
        Assert.True(Directory.Exists(dataPath))
        Assert.Equal(dataPath, folders.getAllUsersDataPath(assembly))
        ' b.txt is written before a.txt, so the ordered expectation shows GetFiles returns bare
        ' names sorted by name, not full paths in write order. The .txt filter ignores anything
        ' else already in the shared folder.
        File.WriteAllText(Path.Combine(dataPath, "b.txt"), "")
        File.WriteAllText(Path.Combine(dataPath, "a.txt"), "")
        Assert.Equal({"a.txt", "b.txt"}, folders.GetFiles(dataPath).Where(Function(f) f.EndsWith(".txt")).ToArray())
    End Sub

    ''' <summary>
    ''' With a suffix argument, an existing APPDATA folder carrying that suffix is returned. A
    ''' suffix that cannot form a usable folder yields an empty string and prints a message instead
    ''' of throwing.
    ''' </summary>
    <Fact>
    Public Sub AllUsersDataPath_falls_back_to_appdata_and_then_gives_empty()
        TestEnv.Setup()
        Dim folders As New FenleTra.Silverlight.IO.Directory
        Dim assembly As Reflection.Assembly = GetType(FenleTra.Silverlight.Log).Assembly
        Dim appData As String = Path.Combine(Environment.GetEnvironmentVariable("APPDATA"), "FenleTra.Silverlight")
        ' The suffixed APPDATA folder is created beforehand, so the expected result is a folder
        ' that already exists.
        Directory.CreateDirectory(appData & "-existing")
        Assert.Equal(appData & "-existing", folders.getAllUsersDataPath(assembly, "-existing"))
        ' Printed captures the output of the action. The empty result and the message checked on
        ' the next line are both needed to show the failure path ran.
        Dim shown As String = TestEnv.Printed(Sub() Assert.Equal("", folders.getAllUsersDataPath(assembly, "/no/such/parent")))
        Assert.Contains("書き込みできない", shown)
    End Sub

    ''' <summary>
    ''' checkInstall(64) looks for the Entity dll in the v3.5 folder under ProgramW6432. The folder
    ''' alone is not enough: the file must be there. The same file gives False for 32 and for 16.
    ''' </summary>
    <Fact>
    Public Sub SQLServerCe_is_found_by_bit_count_and_install_is_skipped_when_present()
        TestEnv.Setup()
        Dim ce As New SQLServerCe
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("ProgramW6432"), "Microsoft SQL Server Compact Edition", "v3.5")
        Directory.CreateDirectory(folder)
        Assert.False(ce.checkInstall(64))
        File.WriteAllText(Path.Combine(folder, "System.Data.SqlServerCe.Entity.dll"), "")
        Assert.True(ce.checkInstall(64))
        Assert.False(ce.checkInstall(32))
        Assert.False(ce.checkInstall(16))
        ' Because the 64-bit check already passes, install returns True without a download. The
        ' 16-bit call returns False.
        Assert.True(ce.install_SQLServerCe(64, GetType(FenleTra.Silverlight.Log).Assembly))
        Assert.False(ce.install_SQLServerCe(16, GetType(FenleTra.Silverlight.Log).Assembly))
    End Sub

    ''' <summary>
    ''' Serves the body as the 64-bit package under the address that App was loaded from, calls
    ''' install_SQLServerCe from the working folder and gives back what _InstallCompleted told.
    ''' </summary>
    Private Shared Function Install(ByVal package As Byte(), ByVal workFolder As String) As Boolean
        ' The package bytes are served at /Install/SSCERuntime_x64-JPN.msi on a local listener.
        ' The listener's first prefix is the base for the page address set below.
        Dim listener As Net.HttpListener = DownLoadTests.Serve(package, "/Install/SSCERuntime_x64-JPN.msi")
        Dim saved As String = Environment.CurrentDirectory
        ' A nullable value keeps "no event yet" apart from a reported False, so the wait below
        ' ends on either outcome.
        Dim told As Boolean? = Nothing
        Dim ce As New SQLServerCe
        ' The handler is attached before the install starts, so a completion raised early is still
        ' seen.
        AddHandler ce._InstallCompleted, Sub(success) told = success
        Try
            PelvoMexStartTests.StartApp().Host.Source = New Uri(listener.Prefixes.First() & "ClientBin/H7_PelvoMex.xap")
            ' The current directory is process-wide. It is switched here so a downloaded file
            ' lands in the test's own folder, and the Finally block puts it back for later tests.
            Environment.CurrentDirectory = workFolder
            ' True here only means the install was started. The real outcome arrives later through
            ' _InstallCompleted, which the wait polls for.
            Assert.True(ce.install_SQLServerCe(64, GetType(FenleTra.Silverlight.Log).Assembly))
            Assert.True(TestEnv.WaitFor(Function() told.HasValue, 60))
            Return told.Value
        Finally
            Environment.CurrentDirectory = saved
            listener.Stop()
        End Try
    End Function

    ''' <summary>
    ''' .msi files are registered to open with the msiexec.exe beside the test binaries using /i
    ''' "%1". The browser path in App Paths is pointed at /usr/bin/wget. The first half installs a
    ''' built package; the second half serves bytes that are not a package.
    ''' </summary>
    <Fact>
    Public Sub SQLServerCe_install_runs_the_downloaded_package_else_opens_its_address_in_the_browser()
        TestEnv.Setup()
        Registry.SetValue("HKEY_CLASSES_ROOT\.msi", "", "Msi.Package")
        Registry.SetValue("HKEY_CLASSES_ROOT\Msi.Package\shell\open\command", "", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "msiexec.exe") & """ /i ""%1""")
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\IEXPLORE.EXE", "", "/usr/bin/wget")
        ' checkInstall(64) reads ProgramW6432. It is saved here and restored in Finally, because
        ' each half of the test replaces it with a new empty folder.
        Dim saved As String = Environment.GetEnvironmentVariable("ProgramW6432")
        Dim ce As New SQLServerCe
        Try
            ' An empty install root makes checkInstall(64) false, so only the install can make it
            ' true.
            Environment.SetEnvironmentVariable("ProgramW6432", TestEnv.NewFolder())
            Dim wix As String = TestEnv.NewFolder()
            File.WriteAllText(Path.Combine(wix, "System.Data.SqlServerCe.Entity.dll"), "dll")
            ' The package places System.Data.SqlServerCe.Entity.dll in the same v3.5 folder that
            ' the first SQLServerCe test creates by hand. Win64 and ProgramFiles64Folder are set
            ' so it lands under the 64-bit root.
            Dim source As XElement =
                <Wix xmlns="http://schemas.microsoft.com/wix/2006/wi">
                    <Product Id="*" Name="SQL Server Compact" Version="3.5.0" Manufacturer="Test" UpgradeCode="7d1b0c39-0d7c-4b4e-9d35-3d0f4c5a6e01" Language="1033">
                        <Package Compressed="yes"/><Media Id="1" Cabinet="ce.cab" EmbedCab="yes"/>
                        <Directory Id="TARGETDIR" Name="SourceDir"><Directory Id="ProgramFiles64Folder">
                            <Directory Id="Ce" Name="Microsoft SQL Server Compact Edition"><Directory Id="V35" Name="v3.5">
                                <Component Id="Dll" Guid="*" Win64="yes"><File Id="Dll" Name="System.Data.SqlServerCe.Entity.dll" Source="System.Data.SqlServerCe.Entity.dll"/></Component>
                            </Directory></Directory>
                        </Directory></Directory>
                        <Feature Id="All" Level="1"><ComponentRef Id="Dll"/></Feature>
                    </Product>
                </Wix>
            source.Save(Path.Combine(wix, "ce.wxs"))
            ' UseShellExecute is False so the builder runs directly in the wix folder, and its
            ' exit code must be 0 before the package is used.
            Dim wixl As Process = Process.Start(New ProcessStartInfo("wixl", "-a x64 -o ce.msi ce.wxs") With {.WorkingDirectory = wix, .UseShellExecute = False})
            wixl.WaitForExit()
            Assert.Equal(0, wixl.ExitCode)
            Assert.True(Install(File.ReadAllBytes(Path.Combine(wix, "ce.msi")), TestEnv.NewFolder()))
            ' After a reported success, the dll must be found under the ProgramW6432 folder set
            ' above.
            Assert.True(ce.checkInstall(64))
            ' After a successful install, no .msi is left behind in the all-users data folder.
            Assert.Empty(Directory.GetFiles(New FenleTra.Silverlight.IO.Directory().getAllUsersDataPath(GetType(FenleTra.Silverlight.Log).Assembly), "*.msi"))

            ' A fresh empty root, so the earlier install cannot make the next check pass.
            Environment.SetEnvironmentVariable("ProgramW6432", TestEnv.NewFolder())
            Dim notPackage As Byte() = Text.Encoding.ASCII.GetBytes("not a package")
            Dim work As String = TestEnv.NewFolder()
            ' Bytes that are not an installer package must make _InstallCompleted report False.
            Assert.False(Install(notPackage, work))
            Assert.False(ce.checkInstall(64))
            ' After the failure, the work folder holds a file named after the last segment of the
            ' served path, with exactly the served bytes.
            Assert.Equal(notPackage, File.ReadAllBytes(Path.Combine(work, "SSCERuntime_x64-JPN.msi")))
        Finally
            Environment.SetEnvironmentVariable("ProgramW6432", saved)
        End Try
    End Sub
End Class

Imports System.IO
Imports FenleTra.Silverlight.Configuration.Install

' 002 IO.Directory (all-users data path, file list), SQLServerCe (checkInstall, install_SQLServerCe).
Public Class FolderAndInstallTests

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
        File.WriteAllText(Path.Combine(dataPath, "b.txt"), "")
        File.WriteAllText(Path.Combine(dataPath, "a.txt"), "")
        Assert.Equal({"a.txt", "b.txt"}, folders.GetFiles(dataPath).Where(Function(f) f.EndsWith(".txt")).ToArray())
    End Sub

    <Fact>
    Public Sub AllUsersDataPath_falls_back_to_appdata_and_then_gives_empty()
        TestEnv.Setup()
        Dim folders As New FenleTra.Silverlight.IO.Directory
        Dim assembly As Reflection.Assembly = GetType(FenleTra.Silverlight.Log).Assembly
        Dim appData As String = Path.Combine(Environment.GetEnvironmentVariable("APPDATA"), "FenleTra.Silverlight")
        Directory.CreateDirectory(appData & "-existing")
        Assert.Equal(appData & "-existing", folders.getAllUsersDataPath(assembly, "-existing"))
        Dim shown As String = TestEnv.Printed(Sub() Assert.Equal("", folders.getAllUsersDataPath(assembly, "/no/such/parent")))
        Assert.Contains("書き込みできない", shown)
    End Sub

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
        Assert.True(ce.install_SQLServerCe(64, GetType(FenleTra.Silverlight.Log).Assembly))
        Assert.False(ce.install_SQLServerCe(16, GetType(FenleTra.Silverlight.Log).Assembly))
    End Sub
End Class

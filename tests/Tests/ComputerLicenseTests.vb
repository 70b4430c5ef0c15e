Imports System.IO
Imports System.IO.IsolatedStorage
Imports FenleTra.Silverlight.License

' 002 ComputerLicense: the machine's key, its computer name, the key file and key path, the check,
' entry and deletion.
Public Class ComputerLicenseTests

    <Fact>
    Public Sub New_key_is_serial_and_time_and_passes_the_check()
        Dim license As New ComputerLicense
        Dim key As String = license.getKoyuKey()
        ' The key must end in 14 digits, the same yyyyMMddHHmmss form that the failing keys below
        ' are built with.
        Assert.Matches("^.+\d{14}$", key)
        Assert.True(license.checkKoyuKey(key))
        ' A key with an extra leading character still passes, but a current timestamp after
        ' another prefix, or a bare old timestamp, fails, so the check weighs the text before the
        ' digits.
        Assert.True(license.checkKoyuKey("X" & key))
        Assert.False(license.checkKoyuKey("other" & Now.ToString("yyyyMMddHHmmss")))
        Assert.False(license.checkKoyuKey("20210101000000"))
        Assert.Equal(Environment.MachineName, license.GetComputerName())
    End Sub

    <Fact>
    Public Sub Entered_key_file_is_read_back_and_deleted()
        ' A fresh folder as save path keeps the key file, named __LocalSettings, apart from other
        ' tests.
        Dim license As New ComputerLicense With {._KoyuKeySavePath = TestEnv.NewFolder()}
        Dim key As String = New ComputerLicense().getKoyuKey()
        Assert.True(license.entryComputer(key))
        Assert.Equal(key, license.getKoyukeyFile())
        Assert.Equal(key, license.getKoyuKey())
        Assert.True(license.deleteComputer())
        Assert.False(File.Exists(Path.Combine(license._KoyuKeySavePath, "__LocalSettings")))
        ' With the file gone, a second deletion reports False and reading the file gives "".
        Assert.False(license.deleteComputer())
        Assert.Equal("", license.getKoyukeyFile())
    End Sub

    <Fact>
    Public Sub Foreign_or_damaged_key_file_gives_no_key()
        Dim license As New ComputerLicense With {._KoyuKeySavePath = TestEnv.NewFolder()}
        ' Entry stores any text, but reading it back as the machine's key yields "" because this
        ' key fails the check.
        Assert.True(license.entryComputer("someone-else" & "20200101000000"))
        Assert.Equal("", license.getKoyuKey())
        ' A damaged file, an unclosed element, makes getKoyukeyFile give "" and print the failure
        ' text asserted below rather than throw.
        File.WriteAllText(Path.Combine(license._KoyuKeySavePath, "__LocalSettings"), "<root>")
        Dim shown As String = TestEnv.Printed(Sub() Assert.Equal("", license.getKoyukeyFile()))
        Assert.Contains("固有キー取得失敗", shown)
    End Sub

    <Fact>
    Public Sub Key_path_is_saved_and_read_back()
        Dim license As New ComputerLicense With {._appDataPath = TestEnv.NewFolder()}
        ' Before any save the path reads as "".
        Assert.Equal("", license.getKoyukeyPath())
        Assert.True(license.saveKoyukeyPath("/media/usb"))
        Assert.Equal("/media/usb", license.getKoyukeyPath())
    End Sub

    <Fact>
    Public Sub Entry_without_save_path_goes_to_isolated_storage()
        ' Without a save path the key goes to the isolated storage setting "koyukey", and a second
        ' entry replaces the first.
        Dim license As New ComputerLicense
        Assert.True(license.entryComputer("k1"))
        Assert.True(license.entryComputer("k2"))
        Assert.Equal("k2", IsolatedStorageSettings.ApplicationSettings("koyukey"))
    End Sub
End Class

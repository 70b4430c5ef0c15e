Imports System.IO

' Calls FLInterface_1_0_0 as a COM client would: each class is created by its ProgId.
Module Program
    Sub Main()
        ' The library must be loaded for CreateObject to find its classes.
        Reflection.Assembly.Load("FLInterface_1_0_0")
        ' Each ProgId below is this prefix followed by a class name.
        Const Prog As String = "FLInterface_1_0_0.FenleTra_."

        ' The object is late-bound, so every member call on it is resolved at run time.
        Dim license As Object = CreateObject(Prog & "FenleTra_Common_SkLicense")
        Dim key As String = license.getKoyuKey()
        Console.WriteLine("getKoyuKey          : " & key)
        ' A plain text is locked here, not this machine's key: no release key is made.
        Dim kaijo As String = license.getKaijoKey("sample text", "my lock word")
        Console.WriteLine("getKaijoKey         : " & kaijo)
        Console.WriteLine("chkKaijoKey (same)  : " & license.chkKaijoKey(kaijo, "my lock word"))
        ' The result is printed between quotes so that an empty answer can be seen.
        Console.WriteLine("chkKaijoKey (other) : """ & license.chkKaijoKey(kaijo, "another word") & """")

        Console.WriteLine("Get_IPAdress        : " & CreateObject(Prog & "FenleTra_Common_SkPCInfo").Get_IPAdress())

        Dim data As Object = CreateObject(Prog & "FenleTra_Common_SkStringData")
        ' Split on "=", this text has three tokens (FL_sHaspCK, PRJ1 and 1), and index 2 asks for
        ' the middle one.
        Console.WriteLine("strtok(...,""="",2)   : " & data.strtok("FL_sHaspCK=PRJ1=1", "=", 2))
        Console.WriteLine("toknum(...,""="")     : " & data.toknum("FL_sHaspCK=PRJ1=1", "="))
        ' The inner call builds the text from "" with PRJ, and the outer call adds ID to it, so
        ' PrmGet can then find the ID value.
        Dim prm As String = data.PrmSet(data.PrmSet("", "PRJ=PRJ1"), "ID=1")
        Console.WriteLine("PrmSet              : " & prm)
        Console.WriteLine("PrmGet(ID)          : " & data.PrmGet(prm, "ID"))

        Dim folder As String = Path.Combine(Path.GetTempPath(), "example001")
        ' Anything left from an earlier run is removed so that the listing shows only this run's
        ' files.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "note.txt")
        System.IO.File.WriteAllText(file, "hello")
        ' An old timestamp is set first so that a change made by File_SetLastWriteTime shows up in
        ' the output.
        System.IO.File.SetLastWriteTime(file, New Date(2001, 1, 1))
        data.File_SetLastWriteTime(file)
        Console.WriteLine("File_SetLastWriteTime: " & System.IO.File.GetLastWriteTime(file))

        Dim zip As String = Path.Combine(Path.GetTempPath(), "example001.zip")
        ' File.Delete does not throw when the file is missing, while CreateFromDirectory fails if
        ' the zip already exists.
        System.IO.File.Delete(zip)
        ' With includeBaseDirectory True, the entries sit under the folder's own name inside the
        ' zip.
        Compression.ZipFile.CreateFromDirectory(folder, zip, Compression.CompressionLevel.Optimal, True)
        ' The output folder is inside the source folder but is made after the zip, so it is not
        ' zipped itself.
        Dim unzipped As String = Path.Combine(folder, "unzipped")
        Console.WriteLine("Exec_UnZIP          : " & CreateObject(Prog & "FenleTra_Common_SkZip").Exec_UnZIP(zip, unzipped))
        For Each f As String In Directory.GetFiles(unzipped, "*", SearchOption.AllDirectories)
            Console.WriteLine("  " & f)
        Next

        ' The pop-up list is shown for two seconds and then hidden, as when its user leaves it
        ' without choosing.
        Dim popup As Object = CreateObject(Prog & "FenleTra_Win_skPopUpFlpC")
        popup.setInit()
        popup.setLocate(100, 100)
        ' A Forms timer ticks through the message loop that ShowDialog runs, so Tick fires while
        ' the dialog is open.
        Dim timer As New Windows.Forms.Timer With {.Interval = 2000}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim visible As Boolean
                                   popup.getVisible(visible)
                                   Console.WriteLine("pop-up visible      : " & visible)
                                   ' Hiding ends the dialog with nothing chosen, so, as
                                   ' VisibleChanged left them, the text is "" and Cancel is 1.
                                   popup.setVisible(False)
                               End Sub
        timer.Start()
        ' The concatenation runs left to right, so Cancel is read only after setShowDialog has
        ' returned.
        Console.WriteLine("setShowDialog       : """ & popup.setShowDialog("first line" & vbCrLf & "second line") & """ (Cancel=" & popup.Cancel & ")")
        ' Needed because closing by the user only hides the form.
        popup.setDispose()
    End Sub
End Module

' Stand-in for the USB auto-release tool FL_KidouCheck.exe, placed at the path that the registry names
' (HKLM\SOFTWARE\LANMEREX\CALPAC\FL\Path). It is a licence check that always refuses: whatever key is
' attached, it writes "false" to FL_Result.txt in the H7_PelvoMex data folder
' (%ALLUSERSPROFILE%\H7_PelvoMex, else %APPDATA%\H7_PelvoMex), where the application reads its answer.
'   FL_KidouCheck.exe /<kubun>/<mode>
Module KidouCheck
    Function Main(ByVal args As String()) As Integer
        Dim folder As String = System.IO.Path.Combine(Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), "H7_PelvoMex")
        If Not System.IO.Directory.Exists(folder) Then folder = System.IO.Path.Combine(Environment.GetEnvironmentVariable("APPDATA"), "H7_PelvoMex")
        System.IO.File.WriteAllText(System.IO.Path.Combine(folder, "FL_Result.txt"), "false")
        Console.WriteLine("FL_KidouCheck " & String.Join(" ", args) & ": refused")
        Return 1
    End Function
End Module

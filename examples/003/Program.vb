' Calls FL_SentinelHaspInfo as a COM client would: the classes are created by their ProgIds.
Module Program
    Sub Main()
        ' The library must be loaded for CreateObject to find its classes.
        System.Reflection.Assembly.Load("FL_SentinelHaspInfo")
        Dim info As Object = CreateObject("FL_SentinelHaspInfo.SentinelHaspID")
        Dim update As Object = CreateObject("FL_SentinelHaspInfo.SH_Update")
        Console.WriteLine("GetSentinelHaspID    = """ & info.GetSentinelHaspID() & """")
        Console.WriteLine("GetSentinelHaspModel = """ & info.GetSentinelHaspModel() & """")
        Console.WriteLine("SentinelHaspUpdate   = " & update.SentinelHaspUpdate())
    End Sub
End Module

' Reports one IP address of the local machine to COM callers by resolving its own host name.
Imports System.Net

<ComClass()> _
Public Class FenleTra_Common_SkPCInfo


    Public Function Get_IPAdress() As String
        Try
            Dim strIPAdress As String = Nothing
            Dim strHostName As String = Dns.GetHostName()
            Dim ipAddr As IPAddress
            ' Each pass overwrites the result, so the last address the resolver lists is returned.
            ' With no addresses the result is Nothing, and errors are rethrown.
            For Each ipAddr In Dns.GetHostAddresses(strHostName)
                strIPAdress = ipAddr.ToString()
            Next
            Return strIPAdress
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class

' Asks the attached Sentinel HASP keys for one attribute through Hasp.GetInfo and returns it to
' COM clients as a string, either the key id or the key model. Both public methods follow the same
' path: an empty haspscope, a haspformat naming the single attribute, the shared vendorCode field,
' and then a forward-only XmlTextReader scan of the XML reply. They share no state besides
' vendorCode and need no particular call order.
Imports System
Imports System.IO
Imports System.Xml


Imports Aladdin.HASP
Imports System.Runtime.InteropServices

''' <summary>
''' The GUIDs here must match the ClassId, InterfaceId and EventsId constants below for the COM
''' registration to stay consistent.
''' </summary>
<ComClass("49f99e70-844b-4673-8f09-a13f0ad6d9ab", "25e04064-b292-4b64-9167-40f7caf03b3d", "e1a4668e-5211-4722-8728-51adcb4a9877")> _
Public Class SentinelHaspID

    ' Vendor Code Definieren
    Public vendorCode As String = "YOUR_VENDOR_CODE"
    Public Const ClassId As String = "49f99e70-844b-4673-8f09-a13f0ad6d9ab"
    Public Const InterfaceId As String = "25e04064-b292-4b64-9167-40f7caf03b3d"
    Public Const EventsId As String = "e1a4668e-5211-4722-8728-51adcb4a9877"

    ''' <summary>
    ''' Gets the id attribute from the GetInfo reply, or an empty string on any failure.
    ''' </summary>
    Public Function GetSentinelHaspID() As String
        'Sentinel HASP Key abfragen

        ' Rückantwortvariable des Sentinel
        Dim SentinelFunctionReturn As HaspStatus
        Dim SentinelReturn As String
        SentinelReturn = Nothing

        'Define Scope
        Dim Scope As String
        ' The scope is an empty haspscope element, so it adds no restriction of its own to which
        ' keys are reported.
        Scope = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspscope/>"

        'Define Format
        Dim Format As String
        ' The format asks for a hasp_info root holding one hasp element per key, with only its id
        ' attribute filled in.
        Format = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspformat root=""hasp_info"">" & _
                 "    <hasp>" & _
                 "        <attribute name=""id"" />" & _
                 "    </hasp>" & _
                 "</haspformat>"

        'Get Info Information
        Dim InfoAbfragen As String
        InfoAbfragen = Nothing

        ' Abfragen des Sentinel Key 
        SentinelFunctionReturn = Hasp.GetInfo(Scope, Format, vendorCode, InfoAbfragen)


        ' A status other than StatusOk yields an empty string, which callers cannot tell apart
        ' from a reply that held no id.
        If SentinelFunctionReturn = HaspStatus.StatusOk Then
            Dim CountHaspIDs As Integer = 0
            Dim SentinelFunction As String
            Dim tWriter As New StringWriter
            Dim XmlString = InfoAbfragen
            Dim xmlr = New XmlTextReader(New StringReader(XmlString.ToString))
            ' With no resolver, the reader does not fetch external DTDs or entities named in the
            ' reply.
            xmlr.XmlResolver = Nothing
            ' Starting from an empty string means a reply without any id attribute returns ""
            ' rather than Nothing.
            SentinelFunction = ""

            ' Every element in the reply is checked, and the match on "id" ignores case. Exit Do
            ' only leaves the attribute loop, so each later match overwrites the value. For
            ' example, two keys with ids 111 and 222 return "222".
            Do While xmlr.Read
                Select Case xmlr.NodeType
                    Case XmlNodeType.Element
                        If xmlr.MoveToFirstAttribute Then
                            Do
                                If LCase(xmlr.Name) = "id" Then
                                    SentinelFunction = xmlr.Value
                                    Exit Do
                                End If
                            Loop While xmlr.MoveToNextAttribute
                        End If
                End Select

            Loop
            xmlr.Close()

            SentinelReturn = SentinelFunction

        Else

            SentinelReturn = ""

        End If

        'Gefundene ID zurückliefern
        Return SentinelReturn

    End Function

    ''' <summary>
    ''' Mirrors GetSentinelHaspID but requests and extracts key_model instead of id.
    ''' </summary>
    Public Function GetSentinelHaspModel() As String
        'Sentinel HASP Key abfragen

        ' Rückantwortvariable des Sentinel
        Dim SentinelFunctionReturn As HaspStatus
        Dim SentinelReturn As String
        SentinelReturn = Nothing

        'Define Scope
        Dim Scope As String
        Scope = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspscope/>"

        'Define Format
        Dim Format As String
        Format = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspformat root=""hasp_info"">" & _
                 "    <hasp>" & _
                 "        <attribute name=""key_model"" />" & _
                 "    </hasp>" & _
                 "</haspformat>"

        'Get Info Information
        Dim InfoAbfragen As String
        InfoAbfragen = Nothing

        ' Abfragen des Sentinel Key 
        SentinelFunctionReturn = Hasp.GetInfo(Scope, Format, vendorCode, InfoAbfragen)


        If SentinelFunctionReturn = HaspStatus.StatusOk Then
            Dim CountHaspIDs As Integer = 0
            Dim SentinelFunction As String
            Dim tWriter As New StringWriter
            Dim XmlString = InfoAbfragen
            Dim xmlr = New XmlTextReader(New StringReader(XmlString.ToString))
            xmlr.XmlResolver = Nothing
            SentinelFunction = ""

            Do While xmlr.Read
                Select Case xmlr.NodeType
                    Case XmlNodeType.Element
                        If xmlr.MoveToFirstAttribute Then
                            Do
                                ' As with the id lookup, each later key_model match overwrites the
                                ' value, so the last key's model is returned.
                                If LCase(xmlr.Name) = "key_model" Then
                                    SentinelFunction = xmlr.Value
                                    Exit Do
                                End If
                            Loop While xmlr.MoveToNextAttribute
                        End If
                End Select

            Loop
            xmlr.Close()

            SentinelReturn = SentinelFunction

        Else

            ' A failed GetInfo call returns an empty string, the same as a reply that held no
            ' key_model attribute.
            SentinelReturn = ""

        End If

        'Gefundenes Modell zurückliefern
        Return SentinelReturn

    End Function

End Class

' Wraps one Sentinel HASP update call for COM clients and reduces the HaspStatus it returns to a
' Boolean.
Imports System
Imports Aladdin.HASP
Imports System.Runtime.InteropServices

''' <summary>
''' These three GUIDs repeat ClassId, InterfaceId and EventsId below, so a change must be made in
''' both places to keep the class's COM identity consistent.
''' </summary>
<ComClass("6dd29b1b-01bf-4cf6-9320-77e989441b53", "a4777a12-d5dd-4241-a44a-c77d68043020", "4bb97fe7-ed0a-44b2-9d17-60ff516f0c06")> _
Public Class SH_Update

    Public Const ClassId As String = "6dd29b1b-01bf-4cf6-9320-77e989441b53"
    Public Const InterfaceId As String = "a4777a12-d5dd-4241-a44a-c77d68043020"
    Public Const EventsId As String = "4bb97fe7-ed0a-44b2-9d17-60ff516f0c06"

    ''' <summary>
    ''' Returns True only when Hasp.Update reports StatusOk; any other status leaves returnSentinel
    ''' at its Boolean default, False.
    ''' </summary>
    Public Function SentinelHaspUpdate() As Boolean
        'Sentinel HASP  Aktuallisieren

        ' Rückantwortvariable des Sentinel
        Dim SentinelFunctionReturn As HaspStatus

        ' Return variable definieren
        Dim returnSentinel As Boolean


        'Define Scope
        Dim Scope As String
        Scope = Nothing

        'Define Format
        Dim Format As String
        Format = Nothing

        'Update Information
        Dim InfoAbfragen As String
        InfoAbfragen = Nothing

        ' Updaten des Sentinel Key 
        SentinelFunctionReturn = Hasp.Update(Scope, InfoAbfragen)

        ' Rückmeldung Auswerten
        If SentinelFunctionReturn = HaspStatus.StatusOk Then

            ' This is the only assignment, so the result carries no detail about which error
            ' occurred.
            returnSentinel = True

        Else

        End If

        ' Rückgabewert 
        Return returnSentinel

    End Function

End Class

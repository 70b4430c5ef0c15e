Imports Aladdin.HASP
Imports System.Runtime.InteropServices

''' <summary>
''' The ComClass attribute takes the three constants below as the class, interface and events
''' GUIDs, so changing any of them changes the identity that COM clients bind to.
''' </summary>
<ComClass(haspapi.ClassId, haspapi.InterfaceId, haspapi.EventsId)> _
Public Class haspapi
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "630deba9-50f9-4234-8ad4-9752b2230260"
    Public Const InterfaceId As String = "7b42bc0d-8a94-403f-ab7f-5c3b4643da9a"
    Public Const EventsId As String = "f97d9500-8fa4-4200-8063-66dd006eca12"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
    End Sub


End Class

' Gives typed access to the RIA Services application context. Current casts the base class's
' shared instance, so it throws if a different context type was made current.
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation
Imports System.ServiceModel.DomainServices.Client.ApplicationServices

Public NotInheritable Class WebContext
    Inherits WebContextBase

    ''' <summary>
    ''' The current instance of the Context.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Current() As WebContext
        Get
            Return DirectCast(WebContextBase.Current, WebContext)
        End Get
    End Property
End Class

' Stand-in for the Silverlight plug-in runtime (System.Windows): the application object, message boxes
' and visibility. The renderer is not rebuilt: a message box is printed and answered with OK.
Namespace System.Windows

    Public Enum Visibility
        Visible = 0
        Collapsed = 1
    End Enum

    Public Enum MessageBoxButton
        OK = 0
    End Enum

    Public Enum MessageBoxResult
        OK = 1
    End Enum

    ''' <summary>Prints the message instead of showing it, and answers OK.</summary>
    Public NotInheritable Class MessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal messageBoxText As String) As MessageBoxResult
            Return Show(messageBoxText, "", MessageBoxButton.OK)
        End Function

        Public Shared Function Show(ByVal messageBoxText As String, ByVal caption As String, ByVal button As MessageBoxButton) As MessageBoxResult
            Console.WriteLine("[MessageBox] " & If(String.IsNullOrEmpty(caption), "", caption & ": ") & messageBoxText)
            Return MessageBoxResult.OK
        End Function
    End Class

    ''' <summary>The plug-in's host: the address that the application was loaded from.</summary>
    Public Class SilverlightHost
        Public Property Source As Uri
    End Class

    Public Class StartupEventArgs
        Inherits EventArgs
        Public ReadOnly Property InitParams As New Dictionary(Of String, String)
    End Class

    Public Delegate Sub StartupEventHandler(ByVal sender As Object, ByVal e As StartupEventArgs)

    ''' <summary>The running application; the one made last is Current.</summary>
    Public Class Application
        Private Shared _current As Application

        Public Sub New()
            _current = Me
        End Sub

        Public Shared ReadOnly Property Current As Application
            Get
                Return _current
            End Get
        End Property

        Public ReadOnly Property Host As New SilverlightHost
        Public Property RootVisual As UIElement
        Public Event Startup As StartupEventHandler

        ''' <summary>The plug-in's part: raises Startup once the application is made.</summary>
        Public Sub RaiseStartup(ByVal e As StartupEventArgs)
            RaiseEvent Startup(Me, e)
        End Sub

        ''' <summary>Loads the XAML that the "/Assembly;component/path" address names into the component.</summary>
        Public Shared Sub LoadComponent(ByVal component As Object, ByVal resourceLocator As Uri)
            Markup.XamlReader.LoadComponent(component, resourceLocator)
        End Sub
    End Class

End Namespace


Namespace System.Windows.Threading
    ''' <summary>Raises Tick every Interval until stopped; ticks never overlap.</summary>
    Public Class DispatcherTimer
        Private Shared ReadOnly TickLock As New Object
        Private _timer As Global.System.Threading.Timer

        Public Property Interval As TimeSpan
        Public Event Tick As EventHandler

        Public Sub Start()
            _timer = New Global.System.Threading.Timer(AddressOf OnTick, Nothing, Interval, Interval)
        End Sub

        Public Sub [Stop]()
            If _timer IsNot Nothing Then _timer.Dispose()
        End Sub

        Private Sub OnTick(ByVal state As Object)
            SyncLock TickLock
                RaiseEvent Tick(Me, EventArgs.Empty)
            End SyncLock
        End Sub
    End Class
End Namespace

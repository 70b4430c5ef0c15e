' Stand-in for the Silverlight plug-in runtime's elements and controls: the members that the project's
' code and views use. Nothing is rendered; VisualTree prints what would be shown.
Imports System.Windows.Controls

Namespace System.Windows
    Public Enum HorizontalAlignment
        Left
        Center
        Right
        Stretch
    End Enum

    Public Delegate Sub RoutedEventHandler(ByVal sender As Object, ByVal e As RoutedEventArgs)

    Public Class RoutedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>An element of the visual tree.</summary>
    Public Class UIElement
        ''' <summary>Attached values set in XAML, such as Grid.Row.</summary>
        Public ReadOnly Property Attached As New Dictionary(Of String, String)
        Public Event MouseRightButtonDown As Input.MouseButtonEventHandler

        ''' <summary>The plug-in's part: raises MouseRightButtonDown and tells whether it was handled.</summary>
        Public Function RaiseMouseRightButtonDown() As Boolean
            Dim e As New Input.MouseButtonEventArgs
            RaiseEvent MouseRightButtonDown(Me, e)
            Return e.Handled
        End Function
    End Class

    Public Class FrameworkElement
        Inherits UIElement
        Friend NameScope As Dictionary(Of String, Object)

        Public Property Name As String
        Public Property HorizontalAlignment As HorizontalAlignment = HorizontalAlignment.Stretch
        Public Event Loaded As RoutedEventHandler

        ''' <summary>The plug-in's part: raised once the element's XAML has been loaded.</summary>
        Friend Sub RaiseLoaded()
            RaiseEvent Loaded(Me, New RoutedEventArgs)
        End Sub

        ''' <summary>The element of that x:Name in the XAML that this element was loaded from.</summary>
        Public Function FindName(ByVal name As String) As Object
            Dim found As Object = Nothing
            If NameScope IsNot Nothing Then NameScope.TryGetValue(name, found)
            Return found
        End Function
    End Class
End Namespace

Namespace System.Windows.Input
    Public Class MouseButtonEventArgs
        Inherits RoutedEventArgs
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub MouseButtonEventHandler(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
End Namespace

Namespace System.Windows.Media
    Public Enum Stretch
        None
        Fill
        Uniform
        UniformToFill
    End Enum
End Namespace

Namespace System.Windows.Navigation
    Public Class NavigationEventArgs
        Inherits EventArgs
        Public Property Uri As Uri
    End Class
End Namespace

Namespace System.Windows.Data
    Public Interface IValueConverter
        Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object
        Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object
    End Interface

    ''' <summary>{Binding ElementName=…, Path=…}: reads the named element's property when asked.</summary>
    Public Class Binding
        Public Property ElementName As String
        Public Property Path As String
        Friend Source As Object

        Public Function Evaluate() As Object
            If Source Is Nothing Then Return Nothing
            Return Source.GetType().GetProperty(Path).GetValue(Source, Nothing)
        End Function
    End Class
End Namespace

Namespace System.Windows.Controls
    Public Class Control
        Inherits FrameworkElement
    End Class

    Public Class ContentControl
        Inherits Control
        Public Property Content As Object
    End Class

    Public Class UserControl
        Inherits Control
        Public Property Content As UIElement
    End Class

    Public Class Page
        Inherits UserControl
        Public Property Title As String

        Protected Overridable Sub OnNavigatedTo(ByVal e As Navigation.NavigationEventArgs)
        End Sub

        ''' <summary>The navigation frame's part: tells the page that it was opened.</summary>
        Public Sub NavigatedTo(ByVal uri As Uri)
            OnNavigatedTo(New Navigation.NavigationEventArgs With {.Uri = uri})
        End Sub
    End Class

    Public Class Panel
        Inherits FrameworkElement
        Public Property Background As String
        Public ReadOnly Property Children As New List(Of UIElement)
    End Class

    Public Class Grid
        Inherits Panel
        Public ReadOnly Property RowDefinitions As New List(Of RowDefinition)
        Public ReadOnly Property ColumnDefinitions As New List(Of ColumnDefinition)
    End Class

    Public Class StackPanel
        Inherits Panel
    End Class

    Public Class RowDefinition
        Public Property Height As String
    End Class

    Public Class ColumnDefinition
        Public Property Width As String
    End Class

    Public Class Button
        Inherits ContentControl
        Public Property Command As Input.ICommand

        ''' <summary>The plug-in's part: a click runs the Command.</summary>
        Public Sub PerformClick()
            If Command IsNot Nothing AndAlso Command.CanExecute(Nothing) Then Command.Execute(Nothing)
        End Sub
    End Class

    Public Class HyperlinkButton
        Inherits Button
    End Class

    Public Class Label
        Inherits ContentControl
    End Class

    Public Class TextBlock
        Inherits FrameworkElement
        Public Property Text As String = ""
    End Class

    Public Class TextBox
        Inherits Control
        Public Property Text As String = ""
    End Class

    Public Class Image
        Inherits FrameworkElement
        Public Property Stretch As Media.Stretch = Media.Stretch.Uniform
    End Class

    Public Class DatePicker
        Inherits Control
        Public Property SelectedDate As Date?

        ''' <summary>The picked date as text; "" when none.</summary>
        Public Property Text As String
            Get
                Return If(SelectedDate.HasValue, SelectedDate.Value.ToString("yyyy/MM/dd"), "")
            End Get
            Set(ByVal value As String)
                SelectedDate = If(String.IsNullOrEmpty(value), CType(Nothing, Date?), Date.Parse(value))
            End Set
        End Property
    End Class

    Public Class ComboBox
        Inherits Control
        Public Property ItemsSource As Collections.IEnumerable
        Public Property DisplayMemberPath As String
        Public Property SelectedValuePath As String
        Public Property SelectedItem As Object

        ''' <summary>The selected item's SelectedValuePath member (or the item); setting it selects the item of that value.</summary>
        Public Property SelectedValue As Object
            Get
                Return ValueOf(SelectedItem, SelectedValuePath)
            End Get
            Set(ByVal value As Object)
                SelectedItem = Nothing
                If ItemsSource Is Nothing Then Return
                For Each item As Object In ItemsSource
                    If Object.Equals(CStr(ValueOf(item, SelectedValuePath)), CStr(value)) Then SelectedItem = item
                Next
            End Set
        End Property

        Friend Shared Function ValueOf(ByVal item As Object, ByVal path As String) As Object
            If item Is Nothing OrElse String.IsNullOrEmpty(path) Then Return item
            Return item.GetType().GetProperty(path).GetValue(item, Nothing)
        End Function
    End Class

    ''' <summary>Shows the rows of ItemsSource; the columns are the rows' public properties.</summary>
    Public Class DataGrid
        Inherits Control
        Public Property ItemsSource As Collections.IEnumerable
    End Class
End Namespace

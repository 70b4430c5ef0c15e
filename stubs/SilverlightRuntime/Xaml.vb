' Stand-in for the Silverlight plug-in runtime's XAML loading: the elements, attributes, property
' elements, {Binding ElementName=…, Path=…} and event attributes that the project's views use, read
' from the application assembly's resources. VisualTree stands in for the renderer and prints the tree.
Imports System.Reflection
Imports System.Xml.Linq

Namespace System.Windows.Markup
    Public NotInheritable Class XamlReader
        Private Const XamlNs As String = "http://schemas.microsoft.com/winfx/2006/xaml"
        Private Const PresentationNs As String = "http://schemas.microsoft.com/winfx/2006/xaml/presentation"
        Private Const SdkNs As String = PresentationNs & "/sdk"

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Reads "/Assembly;component/path.xaml" (the resource of that logical name in that assembly) into
        ''' the component: the root element's attributes and content go to the component itself.
        ''' </summary>
        Public Shared Sub LoadComponent(ByVal component As Object, ByVal resourceLocator As Uri)
            Dim text As String = resourceLocator.OriginalString.TrimStart("/"c)
            Dim assemblyName As String = text.Substring(0, text.IndexOf(";"c))
            Dim resource As String = text.Substring(text.IndexOf("component/") + "component/".Length)
            Dim doc As XDocument
            ' The XAML is read as a manifest resource named by the path itself, where Silverlight
            ' looks the lowercase path up inside the assembly's .g.resources.
            Using stream As IO.Stream = Assembly.Load(assemblyName).GetManifestResourceStream(resource)
                If stream Is Nothing Then Throw New IO.IOException("XAML resource not found: " & resourceLocator.OriginalString)
                doc = XDocument.Load(stream)
            End Using
            Dim scope As New Dictionary(Of String, Object)
            Dim bindings As New List(Of Tuple(Of Object, PropertyInfo, Data.Binding))
            Dim created As New List(Of FrameworkElement)
            Fill(component, doc.Root, component, scope, bindings, created)
            ' A binding held by an Object property is read when used; the others are read once, now.
            For Each b In bindings
                ' An ElementName missing from the scope throws here, whereas Silverlight leaves
                ' such a binding unresolved without an error.
                b.Item3.Source = scope(b.Item3.ElementName)
                ' The value copied now is not refreshed when the source changes, unlike a
                ' Silverlight binding, which follows its source property.
                If b.Item2 IsNot Nothing Then b.Item2.SetValue(b.Item1, b.Item3.Evaluate(), Nothing)
            Next
            ' Loaded is raised at once for every element made, whether or not it is shown;
            ' Silverlight raises it only once the element joins the live visual tree.
            For Each element As FrameworkElement In created
                element.RaiseLoaded()
            Next
        End Sub

        Private Shared Sub Fill(ByVal target As Object, ByVal element As XElement, ByVal root As Object,
                                ByVal scope As Dictionary(Of String, Object), ByVal bindings As List(Of Tuple(Of Object, PropertyInfo, Data.Binding)), ByVal created As List(Of FrameworkElement))
            Dim fe As FrameworkElement = TryCast(target, FrameworkElement)
            If fe IsNot Nothing Then
                fe.NameScope = scope
                created.Add(fe)
            End If
            For Each attribute As XAttribute In element.Attributes()
                If attribute.IsNamespaceDeclaration Then Continue For
                Dim ns As String = attribute.Name.NamespaceName
                Dim name As String = attribute.Name.LocalName
                If ns = XamlNs Then
                    If name = "Name" Then Register(target, attribute.Value, scope)
                    Continue For
                End If
                ' Every attribute of another namespace is skipped, where Silverlight ignores only
                ' those of namespaces marked mc:Ignorable and rejects the rest.
                If ns <> "" Then Continue For
                If name.Contains(".") Then
                    DirectCast(target, UIElement).Attached(name) = attribute.Value
                    Continue For
                End If
                Dim evt As EventInfo = target.GetType().GetEvent(name)
                If evt IsNot Nothing Then
                    Dim handler As MethodInfo = root.GetType().GetMethod(attribute.Value, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                    evt.AddEventHandler(target, [Delegate].CreateDelegate(evt.EventHandlerType, root, handler))
                    Continue For
                End If
                Dim prop As PropertyInfo = target.GetType().GetProperty(name)
                If prop Is Nothing Then Throw New XmlException("Unknown member " & name & " on " & target.GetType().Name)
                If name = "Name" Then Register(target, attribute.Value, scope)
                ' Only {Binding ...} is treated as a markup extension; text such as
                ' {StaticResource key} goes to Convert as it stands, where Silverlight would
                ' resolve it.
                Dim binding As Data.Binding = ParseBinding(attribute.Value)
                If binding Is Nothing Then
                    prop.SetValue(target, Convert(attribute.Value, prop.PropertyType), Nothing)
                ElseIf prop.PropertyType Is GetType(Object) Then
                    prop.SetValue(target, binding, Nothing)
                    bindings.Add(Tuple.Create(target, CType(Nothing, PropertyInfo), binding))
                Else
                    bindings.Add(Tuple.Create(target, prop, binding))
                End If
            Next
            ' Only child elements are read: text content such as <TextBlock>Hi</TextBlock> is
            ' dropped, where Silverlight would put it into the element's content property.
            For Each child As XElement In element.Elements()
                Dim local As String = child.Name.LocalName
                If local.Contains(".") Then
                    ' A property element: its children go into the property (a list or a single value).
                    Dim prop As PropertyInfo = target.GetType().GetProperty(local.Substring(local.IndexOf("."c) + 1))
                    For Each item As XElement In child.Elements()
                        Dim value As Object = Create(item, root)
                        Fill(value, item, root, scope, bindings, created)
                        Dim list As Collections.IList = TryCast(prop.GetValue(target, Nothing), Collections.IList)
                        If list IsNot Nothing AndAlso Not prop.CanWrite Then list.Add(value) Else prop.SetValue(target, value, Nothing)
                    Next
                Else
                    Dim value As Object = Create(child, root)
                    Fill(value, child, root, scope, bindings, created)
                    AddContent(target, value)
                End If
            Next
        End Sub

        Private Shared Sub Register(ByVal target As Object, ByVal name As String, ByVal scope As Dictionary(Of String, Object))
            scope(name) = target
            Dim fe As FrameworkElement = TryCast(target, FrameworkElement)
            If fe IsNot Nothing Then fe.Name = name
        End Sub

        Private Shared Sub AddContent(ByVal target As Object, ByVal value As Object)
            If TypeOf target Is Controls.Panel Then
                DirectCast(target, Controls.Panel).Children.Add(DirectCast(value, UIElement))
            ElseIf TypeOf target Is Controls.UserControl Then
                DirectCast(target, Controls.UserControl).Content = DirectCast(value, UIElement)
            ElseIf TypeOf target Is Controls.ContentControl Then
                DirectCast(target, Controls.ContentControl).Content = value
            Else
                Throw New XmlException(target.GetType().Name & " takes no content")
            End If
        End Sub

        ''' <summary>
        ''' Makes the element's type: clr-namespace:N;assembly=A names N in A (else, where A is not to be
        ''' had, in any loaded assembly), clr-namespace:N alone N in the view's own assembly, and the
        ''' default namespace System.Windows.Controls or System.Windows, the SDK's namespace System.Windows.Controls.
        ''' </summary>
        Private Shared Function Create(ByVal element As XElement, ByVal root As Object) As Object
            Dim ns As String = element.Name.NamespaceName
            Dim names As String()
            Dim assemblies As IEnumerable(Of Assembly) = AppDomain.CurrentDomain.GetAssemblies()
            If ns.StartsWith("clr-namespace:") Then
                Dim parts As String() = ns.Substring("clr-namespace:".Length).Split(";"c)
                names = {parts(0)}
                If parts.Length = 1 Then
                    assemblies = {root.GetType().Assembly}
                Else
                    Try
                        assemblies = {Assembly.Load(parts(1).Substring("assembly=".Length))}
                    Catch ex As IO.FileNotFoundException
                    End Try
                End If
            ElseIf ns = PresentationNs Then
                names = {"System.Windows.Controls", "System.Windows"}
            ElseIf ns = SdkNs Then
                names = {"System.Windows.Controls"}
            Else
                Throw New XmlException("Unknown XAML namespace " & ns)
            End If
            For Each n As String In names
                For Each a As Assembly In assemblies
                    Dim t As Type = a.GetType(n & "." & element.Name.LocalName, False)
                    If t IsNot Nothing Then Return Activator.CreateInstance(t)
                Next
            Next
            Throw New XmlException("Unknown element " & element.Name.LocalName)
        End Function

        Private Shared Function ParseBinding(ByVal text As String) As Data.Binding
            If Not (text.StartsWith("{Binding") AndAlso text.EndsWith("}")) Then Return Nothing
            Dim binding As New Data.Binding
            For Each part As String In text.Substring(8, text.Length - 9).Split(","c)
                Dim pair As String() = part.Split("="c)
                If pair.Length = 1 AndAlso pair(0).Trim() <> "" Then binding.Path = pair(0).Trim()
                ' Keys other than ElementName and Path, such as Mode or Converter, are dropped
                ' here, whereas Silverlight applies them.
                If pair.Length = 2 AndAlso pair(0).Trim() = "ElementName" Then binding.ElementName = pair(1).Trim()
                If pair.Length = 2 AndAlso pair(0).Trim() = "Path" Then binding.Path = pair(1).Trim()
            Next
            Return binding
        End Function

        Private Shared Function Convert(ByVal text As String, ByVal type As Type) As Object
            Dim t As Type = If(Nullable.GetUnderlyingType(type), type)
            If t.IsEnum Then Return [Enum].Parse(t, text)
            If t Is GetType(Object) Then Return text
            Return System.Convert.ChangeType(text, t, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>
    ''' Load errors come as this type, where Silverlight raises XamlParseException.
    ''' </summary>
    Public Class XmlException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>Stands in for the renderer: prints the elements, their names and what they show.</summary>
    Public NotInheritable Class VisualTree
        Private Sub New()
        End Sub

        Public Shared Sub Print(ByVal element As Object, ByVal output As IO.TextWriter, Optional ByVal indent As Integer = 0)
            If element Is Nothing Then Return
            Dim line As String = Space(indent * 2) & element.GetType().Name
            Dim fe As FrameworkElement = TryCast(element, FrameworkElement)
            If fe IsNot Nothing AndAlso Not String.IsNullOrEmpty(fe.Name) Then line &= " " & fe.Name
            For Each p As String In {"Text", "Content", "Title", "SelectedValue"}
                Dim prop As PropertyInfo = element.GetType().GetProperty(p)
                If prop IsNot Nothing AndAlso prop.PropertyType Is GetType(String) OrElse (prop IsNot Nothing AndAlso TypeOf prop.GetValue(element, Nothing) Is String) Then
                    Dim value As Object = prop.GetValue(element, Nothing)
                    If value IsNot Nothing AndAlso CStr(value) <> "" Then line &= " " & p & "=""" & CStr(value) & """"
                End If
            Next
            output.WriteLine(line)
            If TypeOf element Is Controls.Panel Then
                For Each child In DirectCast(element, Controls.Panel).Children
                    Print(child, output, indent + 1)
                Next
            ElseIf TypeOf element Is Controls.UserControl Then
                Print(DirectCast(element, Controls.UserControl).Content, output, indent + 1)
            ElseIf TypeOf element Is Controls.ContentControl AndAlso TypeOf DirectCast(element, Controls.ContentControl).Content Is UIElement Then
                Print(DirectCast(element, Controls.ContentControl).Content, output, indent + 1)
            ElseIf TypeOf element Is Controls.ComboBox AndAlso DirectCast(element, Controls.ComboBox).ItemsSource IsNot Nothing Then
                Dim combo As Controls.ComboBox = DirectCast(element, Controls.ComboBox)
                For Each item As Object In combo.ItemsSource
                    output.WriteLine(Space(indent * 2 + 2) & "item: " & CStr(Controls.ComboBox.ValueOf(item, combo.DisplayMemberPath)))
                Next
            ElseIf TypeOf element Is Controls.DataGrid Then
                PrintRows(DirectCast(element, Controls.DataGrid).ItemsSource, output, indent + 1)
            End If
        End Sub

        Private Shared Sub PrintRows(ByVal rows As Collections.IEnumerable, ByVal output As IO.TextWriter, ByVal indent As Integer)
            If rows Is Nothing Then Return
            Dim count As Integer = 0
            For Each row As Object In rows
                Dim cells = row.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).
                    Where(Function(p) p.GetIndexParameters().Length = 0).
                    Select(Function(p) p.Name & "=" & CStr(If(p.GetValue(row, Nothing), "")))
                output.WriteLine(Space(indent * 2) & "row: " & String.Join(" | ", cells))
                count += 1
            Next
            output.WriteLine(Space(indent * 2) & count & " rows")
        End Sub
    End Class
End Namespace

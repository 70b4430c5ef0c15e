' Stand-in for the browser that hosts the Silverlight plug-in. It loads the application's assembly,
' makes its Application class, raises Startup and prints the root visual; then, if a page is named, it
' opens that page, applies Name=Value entries to its named elements (a TextBox or DatePicker takes
' the text, a ComboBox the selected value), clicks each click:Name button, and prints the page.
'   SilverlightRunner.exe App.dll [--source=URL] [--init=key=value]... [Page [Name=Value]... [click:Name]...]
Imports System.Reflection

Module Runner
    Private _folder As String

    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: SilverlightRunner.exe App.dll [--source=URL] [--init=key=value]... [Page [Name=Value]... [click:Name]...]")
            Return 2
        End If
        Dim appFile As String = IO.Path.GetFullPath(args(0))
        _folder = IO.Path.GetDirectoryName(appFile)
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf FromAppFolder
        Return Run(Assembly.LoadFrom(appFile), args.Skip(1).ToArray())
    End Function

    Private Function FromAppFolder(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        For Each ext As String In {".dll", ".exe"}
            Dim file As String = IO.Path.Combine(_folder, New AssemblyName(e.Name).Name & ext)
            If IO.File.Exists(file) Then Return Assembly.LoadFrom(file)
        Next
        Return Nothing
    End Function

    Private Function Run(ByVal app As Assembly, ByVal args As String()) As Integer
        Dim source As String = "http://localhost/ClientBin/" & app.GetName().Name & ".xap"
        Dim startup As New System.Windows.StartupEventArgs
        Dim rest As New List(Of String)
        For Each a As String In args
            If a.StartsWith("--source=") Then
                source = a.Substring(9)
            ElseIf a.StartsWith("--init=") Then
                Dim pair As String = a.Substring(7)
                startup.InitParams(pair.Split("="c)(0)) = pair.Substring(pair.IndexOf("="c) + 1)
            Else
                rest.Add(a)
            End If
        Next

        ' The first Application subclass in the assembly is taken, where the plug-in would create
        ' the EntryPointType named in the XAP's manifest.
        Dim appType As Type = app.GetTypes().First(Function(t) GetType(System.Windows.Application).IsAssignableFrom(t))
        Dim application As System.Windows.Application = CType(Activator.CreateInstance(appType), System.Windows.Application)
        application.Host.Source = New Uri(source)
        application.RaiseStartup(startup)
        Console.WriteLine("== " & appType.Name & " root visual")
        System.Windows.Markup.VisualTree.Print(application.RootVisual, Console.Out)
        If rest.Count = 0 Then Return 0

        Dim pageType As Type = app.GetTypes().First(Function(t) t.Name = rest(0))
        ' The page is made and told of its navigation on its own, outside any Frame in the root
        ' visual, unlike Silverlight, where page navigation goes through a Frame and its
        ' NavigationService.
        Dim page As System.Windows.Controls.Page = CType(Activator.CreateInstance(pageType), System.Windows.Controls.Page)
        page.NavigatedTo(New Uri("/" & rest(0), UriKind.Relative))
        For Each a As String In rest.Skip(1)
            If a.StartsWith("click:") Then
                CType(page.FindName(a.Substring(6)), System.Windows.Controls.Button).PerformClick()
            Else
                Dim name As String = a.Substring(0, a.IndexOf("="c))
                Dim value As String = a.Substring(a.IndexOf("="c) + 1)
                Dim element As Object = page.FindName(name)
                If element Is Nothing Then Throw New ArgumentException("No element named " & name)
                If TypeOf element Is System.Windows.Controls.ComboBox Then
                    CType(element, System.Windows.Controls.ComboBox).SelectedValue = value
                Else
                    element.GetType().GetProperty("Text").SetValue(element, value, Nothing)
                End If
            End If
        Next
        Console.WriteLine("== " & pageType.Name)
        System.Windows.Markup.VisualTree.Print(page, Console.Out)
        Return 0
    End Function
End Module

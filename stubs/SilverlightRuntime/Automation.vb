' Stand-in for the Silverlight plug-in runtime's COM automation and isolated-storage settings.
Namespace System.Runtime.InteropServices.Automation
    ''' <summary>
    ''' The application runs as the elevated out-of-browser application that the code expects, so
    ''' automation is available. Objects are created by ProgId through Visual Basic's CreateObject,
    ''' from the Windows component stand-ins, loaded first as the COM registry would find them.
    ''' </summary>
    Public NotInheritable Class AutomationFactory
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsAvailable As Boolean
            Get
                Return True
            End Get
        End Property

        Public Shared Function CreateObject(ByVal progID As String) As Object
            Reflection.Assembly.Load("WindowsComponents")
            Return Interaction.CreateObject(progID)
        End Function
    End Class
End Namespace

Namespace System.IO.IsolatedStorage
    ''' <summary>
    ''' The application's settings, kept as name and text value in a file of this user's isolated
    ''' storage (IsolatedStorageSettings.xml under the local application data folder).
    ''' </summary>
    Public NotInheritable Class IsolatedStorageSettings
        Private Shared _application As IsolatedStorageSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)
        Private ReadOnly _file As String

        Private Sub New(ByVal file As String)
            _file = file
            If IO.File.Exists(file) Then
                For Each e As Xml.Linq.XElement In Xml.Linq.XDocument.Load(file).Root.Elements("setting")
                    _values(e.Attribute("key").Value) = e.Attribute("value").Value
                Next
            End If
        End Sub

        Public Shared ReadOnly Property ApplicationSettings As IsolatedStorageSettings
            Get
                If _application Is Nothing Then
                    Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IsolatedStorage")
                    _application = New IsolatedStorageSettings(Path.Combine(folder, "IsolatedStorageSettings.xml"))
                End If
                Return _application
            End Get
        End Property

        Public ReadOnly Property Keys As ICollection(Of String)
            Get
                Return _values.Keys
            End Get
        End Property

        Default Public Property Item(ByVal key As String) As Object
            Get
                Return _values(key)
            End Get
            Set(ByVal value As Object)
                _values(key) = value
            End Set
        End Property

        ''' <summary>Adds a setting; an existing key throws ArgumentException.</summary>
        Public Sub Add(ByVal key As String, ByVal value As Object)
            _values.Add(key, value)
        End Sub

        Public Function Remove(ByVal key As String) As Boolean
            Return _values.Remove(key)
        End Function

        Public Sub Save()
            Directory.CreateDirectory(Path.GetDirectoryName(_file))
            Dim root As New Xml.Linq.XElement("settings")
            For Each pair In _values
                root.Add(New Xml.Linq.XElement("setting", New Xml.Linq.XAttribute("key", pair.Key), New Xml.Linq.XAttribute("value", CStr(pair.Value))))
            Next
            root.Save(_file)
        End Sub
    End Class
End Namespace

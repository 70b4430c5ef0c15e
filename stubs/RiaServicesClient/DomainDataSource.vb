' Stand-in for the RIA Services toolkit's DomainDataSource control: it loads its DomainContext's query
' (QueryName, with QueryParameters whose values may be bindings to other elements) when its
' LoadCommand runs or Load is called (and once loaded, with AutoLoad), keeps the rows in Data and raises
' LoadedData, whose handler may mark a load error handled.
Imports System.Collections.ObjectModel
Imports System.ServiceModel.DomainServices.Client
Imports System.Windows.Input

Namespace System.Windows.Controls

    Public Class Parameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class LoadedDataEventArgs
        Inherits EventArgs
        Private ReadOnly _op As LoadOperation

        Friend Sub New(ByVal op As LoadOperation)
            _op = op
        End Sub

        Public ReadOnly Property HasError As Boolean
            Get
                Return _op.HasError
            End Get
        End Property

        Public ReadOnly Property [Error] As Exception
            Get
                Return _op.Error
            End Get
        End Property

        Public ReadOnly Property IsErrorHandled As Boolean
            Get
                Return _op.IsErrorHandled
            End Get
        End Property

        Public Sub MarkErrorAsHandled()
            _op.MarkErrorAsHandled()
        End Sub
    End Class

    Public Class DomainDataSource
        Inherits FrameworkElement

        Private ReadOnly _data As New ObservableCollection(Of Object)
        Private ReadOnly _loadCommand As ICommand

        Public Sub New()
            _loadCommand = New LoadCommandOf(Me)
            ' In the toolkit, AutoLoad also reloads whenever a load-affecting property such as a
            ' query parameter changes, but this stub loads only when the control's Loaded event
            ' fires.
            AddHandler Loaded, Sub() If AutoLoad Then Load()
        End Sub

        Public Property AutoLoad As Boolean

        Public Property QueryName As String
        Public Property DomainContext As DomainContext
        Public ReadOnly Property QueryParameters As New List(Of Parameter)
        Public Event LoadedData As EventHandler(Of LoadedDataEventArgs)

        ''' <summary>The rows of the last load.</summary>
        Public ReadOnly Property Data As Collections.IEnumerable
            Get
                Return _data
            End Get
        End Property

        Public ReadOnly Property LoadCommand As ICommand
            Get
                Return _loadCommand
            End Get
        End Property

        ''' <summary>Runs the query with the parameters' current values.</summary>
        Public Sub Load()
            Dim parameters As Object() = QueryParameters.Select(
                Function(p) If(TypeOf p.Value Is Data.Binding, DirectCast(p.Value, Data.Binding).Evaluate(), p.Value)).ToArray()
            Dim names As String() = QueryParameters.Select(Function(p) p.ParameterName).ToArray()
            Dim method = DomainContext.GetType().GetMethods().First(Function(m) m.Name = QueryName OrElse m.Name = QueryName & "Query")
            Dim args As Object() = method.GetParameters().Select(
                Function(p) If(Array.IndexOf(names, p.Name) >= 0, parameters(Array.IndexOf(names, p.Name)), Nothing)).ToArray()
            Dim op As New LoadOperation
            Try
                op.EntityQuery = DirectCast(method.Invoke(DomainContext, args), EntityQuery)
                DomainContext.Load(op)
            Catch ex As Reflection.TargetInvocationException
                op.Error = ex.InnerException
            End Try
            _data.Clear()
            For Each e As Entity In op.AllEntities
                _data.Add(e)
            Next
            ' The toolkit loads asynchronously, but here the rows are already in Data and
            ' LoadedData has run before Load returns.
            op.Complete(Sub() RaiseEvent LoadedData(Me, New LoadedDataEventArgs(op)))
        End Sub

        Private Class LoadCommandOf
            Implements ICommand
            Private ReadOnly _source As DomainDataSource

            Public Sub New(ByVal source As DomainDataSource)
                _source = source
            End Sub

            Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

            Public Function CanExecute(ByVal parameter As Object) As Boolean Implements ICommand.CanExecute
                Return _source.DomainContext IsNot Nothing
            End Function

            Public Sub Execute(ByVal parameter As Object) Implements ICommand.Execute
                _source.Load()
            End Sub
        End Class
    End Class
End Namespace

' Stand-in for the WCF RIA Services client library: contexts, queries and operations. A load or invoke
' is carried by the context's DomainClient and completes before the call returns; its callback then runs.
Imports System.ComponentModel.DataAnnotations
Imports System.Reflection

Namespace System.ServiceModel.DomainServices.Client

    ''' <summary>
    ''' The library's DomainClient works through asynchronous Begin and End pairs such as BeginQuery
    ''' and EndQuery, whereas this stub's Query and Invoke are plain synchronous calls.
    ''' </summary>
    Public MustInherit Class DomainClient
        ''' <summary>Runs a query operation; answers the entities that cross from the service.</summary>
        Public MustOverride Function Query(ByVal operationName As String, ByVal parameters As IDictionary(Of String, Object), ByVal entityType As Type) As IEnumerable(Of Entity)
        ''' <summary>Runs an invoke operation; answers its value.</summary>
        Public MustOverride Function Invoke(ByVal operationName As String, ByVal parameters As IDictionary(Of String, Object), ByVal returnType As Type) As Object
    End Class

    Public Class EntityQuery
        Public Property QueryName As String
        Public Property Parameters As IDictionary(Of String, Object)
        Public Property EntityType As Type
    End Class

    Public NotInheritable Class EntityQuery(Of TEntity As Entity)
        Inherits EntityQuery
    End Class

    Public MustInherit Class OperationBase
        Public Property [Error] As Exception
        Public Property IsErrorHandled As Boolean

        Public ReadOnly Property HasError As Boolean
            Get
                Return [Error] IsNot Nothing
            End Get
        End Property

        Public Sub MarkErrorAsHandled()
            IsErrorHandled = True
        End Sub

        ''' <summary>Ends the operation: its callback runs; an error nobody handled is reported as unhandled.</summary>
        Friend Sub Complete(ByVal callback As Action)
            If callback IsNot Nothing Then callback()
            ' Where the library throws an error that is still unhandled after the callback, this
            ' stub only writes a line to standard error and carries on.
            If HasError AndAlso Not IsErrorHandled Then Console.Error.WriteLine("Unhandled Error in Silverlight Application " & [Error].Message)
        End Sub
    End Class

    Public Class LoadOperation
        Inherits OperationBase
        Public Property EntityQuery As EntityQuery
        Public Property AllEntities As IEnumerable(Of Entity) = New List(Of Entity)
    End Class

    Public NotInheritable Class LoadOperation(Of TEntity As Entity)
        Inherits LoadOperation
        Public ReadOnly Property Entities As IEnumerable(Of TEntity)
            Get
                Return AllEntities.OfType(Of TEntity)()
            End Get
        End Property
    End Class

    Public Class InvokeOperation
        Inherits OperationBase
        Public Property OperationName As String
        Public Property Value As Object
    End Class

    Public NotInheritable Class InvokeOperation(Of TValue)
        Inherits InvokeOperation
        Public Shadows ReadOnly Property Value As TValue
            Get
                Return If(MyBase.Value Is Nothing, Nothing, CType(MyBase.Value, TValue))
            End Get
        End Property
    End Class

    Public MustInherit Class DomainContext
        Private ReadOnly _domainClient As DomainClient
        Private _entityContainer As EntityContainer

        Protected Sub New(ByVal domainClient As DomainClient)
            _domainClient = domainClient
        End Sub

        Protected MustOverride Function CreateEntityContainer() As EntityContainer

        Public ReadOnly Property EntityContainer As EntityContainer
            Get
                If _entityContainer Is Nothing Then _entityContainer = CreateEntityContainer()
                Return _entityContainer
            End Get
        End Property

        ''' <summary>Checks the parameters against the DataAnnotations attributes on the context method's parameters.</summary>
        Protected Sub ValidateMethod(ByVal methodName As String, ByVal parameters As IDictionary(Of String, Object))
            Dim method As MethodInfo = Me.GetType().GetMethods().FirstOrDefault(Function(m) m.Name = methodName)
            If method Is Nothing OrElse parameters Is Nothing Then Return
            For Each p As ParameterInfo In method.GetParameters()
                Dim value As Object = Nothing
                If Not parameters.TryGetValue(p.Name, value) Then Continue For
                Dim context As New ValidationContext(Me, Nothing, Nothing) With {.MemberName = p.Name}
                Validator.ValidateValue(value, context, p.GetCustomAttributes(GetType(ValidationAttribute), True).Cast(Of ValidationAttribute)())
            Next
        End Sub

        ''' <summary>
        ''' hasSideEffects and isComposable are ignored here, while the library uses the first to
        ''' send the request as an HTTP POST rather than a GET and the second to allow composing the
        ''' query further.
        ''' </summary>
        Public Function CreateQuery(Of TEntity As Entity)(ByVal queryName As String, ByVal parameters As IDictionary(Of String, Object), ByVal hasSideEffects As Boolean, ByVal isComposable As Boolean) As EntityQuery(Of TEntity)
            Return New EntityQuery(Of TEntity) With {.QueryName = queryName, .Parameters = parameters, .EntityType = GetType(TEntity)}
        End Function

        Public Function Load(Of TEntity As Entity)(ByVal query As EntityQuery(Of TEntity)) As LoadOperation(Of TEntity)
            Return Load(query, Nothing, Nothing)
        End Function

        ''' <summary>
        ''' userState is dropped here, so the operation carries no UserState, as the library's
        ''' operations do.
        ''' </summary>
        Public Function Load(Of TEntity As Entity)(ByVal query As EntityQuery(Of TEntity), ByVal callback As Action(Of LoadOperation(Of TEntity)), ByVal userState As Object) As LoadOperation(Of TEntity)
            Dim op As New LoadOperation(Of TEntity) With {.EntityQuery = query}
            Load(op)
            op.Complete(If(callback Is Nothing, Nothing, Sub() callback(op)))
            Return op
        End Function

        ''' <summary>Runs the load that the operation names; the entities go into their set. Used by DomainDataSource too.</summary>
        Friend Sub Load(ByVal op As LoadOperation)
            Try
                Dim loaded As New List(Of Entity)
                For Each e As Entity In _domainClient.Query(op.EntityQuery.QueryName, op.EntityQuery.Parameters, op.EntityQuery.EntityType)
                    loaded.Add(EntityContainer.GetEntitySet(e.GetType()).Attach(e))
                Next
                op.AllEntities = loaded
            Catch ex As Exception
                op.Error = New DomainOperationException("Load operation failed for query '" & op.EntityQuery.QueryName & "'. " & ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' hasSideEffects and userState are ignored here as well, as in Load.
        ''' </summary>
        Protected Function InvokeOperation(ByVal operationName As String, ByVal returnType As Type, ByVal parameters As IDictionary(Of String, Object), ByVal hasSideEffects As Boolean, ByVal callback As Action(Of InvokeOperation), ByVal userState As Object) As InvokeOperation
            Dim op As New InvokeOperation With {.OperationName = operationName}
            Invoke(op, returnType, parameters)
            op.Complete(If(callback Is Nothing, Nothing, Sub() callback(op)))
            Return op
        End Function

        Protected Function InvokeOperation(Of TValue)(ByVal operationName As String, ByVal returnType As Type, ByVal parameters As IDictionary(Of String, Object), ByVal hasSideEffects As Boolean, ByVal callback As Action(Of InvokeOperation(Of TValue)), ByVal userState As Object) As InvokeOperation(Of TValue)
            Dim op As New InvokeOperation(Of TValue) With {.OperationName = operationName}
            Invoke(op, returnType, parameters)
            op.Complete(If(callback Is Nothing, Nothing, Sub() callback(op)))
            Return op
        End Function

        Private Sub Invoke(ByVal op As InvokeOperation, ByVal returnType As Type, ByVal parameters As IDictionary(Of String, Object))
            Try
                op.Value = _domainClient.Invoke(op.OperationName, parameters, returnType)
            Catch ex As Exception
                op.Error = New DomainOperationException("Invoke operation '" & op.OperationName & "' failed. " & ex.Message, ex)
            End Try
        End Sub
    End Class
End Namespace

Namespace System.ServiceModel.DomainServices.Client.ApplicationServices
    ''' <summary>The application's context; the one made last is Current.</summary>
    Public MustInherit Class WebContextBase
        Private Shared _current As WebContextBase

        Protected Sub New()
            _current = Me
        End Sub

        Public Shared ReadOnly Property Current As WebContextBase
            Get
                If _current Is Nothing Then Throw New InvalidOperationException("The current instance of WebContext is not available.")
                Return _current
            End Get
        End Property
    End Class
End Namespace

' Stand-in for the WCF RIA Services client library's WebDomainClient: it reaches the domain service that
' its address names ("A-B-Service.svc" is the server type A.B.Service, in the assembly named by all but
' the last part: here the web server replacement), calls the operation with the parameters, and brings
' entities across by their data contracts, as the real service does on the wire.
Imports System.Reflection
Imports System.Runtime.Serialization

Namespace System.ServiceModel.DomainServices.Client

    Public NotInheritable Class WebDomainClient(Of TContract)
        Inherits DomainClient

        Private ReadOnly _serviceUri As Uri

        Public Sub New(ByVal serviceUri As Uri)
            _serviceUri = serviceUri
        End Sub

        Private Function ServiceType() As Type
            Dim file As String = _serviceUri.OriginalString.Split("/"c).Last()
            Dim typeName As String = file.Substring(0, file.Length - ".svc".Length).Replace("-"c, "."c)
            Dim assemblyName As String = typeName.Substring(0, typeName.LastIndexOf("."c))
            Dim t As Type = Assembly.Load(assemblyName).GetType(typeName, False)
            If t Is Nothing Then Throw New EndpointNotFoundException("No domain service at " & _serviceUri.OriginalString)
            Return t
        End Function

        Private Function Call_(ByVal operationName As String, ByVal parameters As IDictionary(Of String, Object)) As Object
            Dim t As Type = ServiceType()
            Dim method As MethodInfo = t.GetMethod(operationName)
            If method Is Nothing Then Throw New EndpointNotFoundException("The service has no operation " & operationName)
            Dim args As Object() = method.GetParameters().Select(Function(p) If(parameters IsNot Nothing AndAlso parameters.ContainsKey(p.Name), Convert(parameters(p.Name), p.ParameterType), Nothing)).ToArray()
            Dim service As Object = Activator.CreateInstance(t)
            Try
                Return method.Invoke(service, args)
            Catch ex As TargetInvocationException
                ' The server's own exception reaches the caller unwrapped, whereas the real client
                ' reports a failed operation as a DomainOperationException.
                Throw ex.InnerException
            Finally
                If TypeOf service Is IDisposable Then DirectCast(service, IDisposable).Dispose()
            End Try
        End Function

        Private Shared Function Convert(ByVal value As Object, ByVal type As Type) As Object
            If value Is Nothing OrElse type.IsInstanceOfType(value) Then Return value
            Return System.Convert.ChangeType(value, If(Nullable.GetUnderlyingType(type), type), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function Query(ByVal operationName As String, ByVal parameters As IDictionary(Of String, Object), ByVal entityType As Type) As IEnumerable(Of Entity)
            Dim result As Object = Call_(operationName, parameters)
            Dim entities As New List(Of Entity)
            If result Is Nothing Then Return entities
            Dim reader As New DataContractSerializer(entityType)
            For Each row As Object In DirectCast(result, Collections.IEnumerable)
                Using stream As New IO.MemoryStream
                    Dim writer As New DataContractSerializer(row.GetType())
                    writer.WriteObject(stream, row)
                    stream.Position = 0
                    entities.Add(DirectCast(reader.ReadObject(stream), Entity))
                End Using
            Next
            Return entities
        End Function

        ''' <summary>
        ''' returnType is ignored: the caller gets the server method's own return object, not a copy
        ''' read back from the wire as the real client delivers it.
        ''' </summary>
        Public Overrides Function Invoke(ByVal operationName As String, ByVal parameters As IDictionary(Of String, Object), ByVal returnType As Type) As Object
            Return Call_(operationName, parameters)
        End Function
    End Class
End Namespace

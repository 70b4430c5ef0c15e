Option Strict On
Option Explicit On

Namespace Web
    
    '''<summary>
    '''The 'GS_DomainContext' context.
    '''</summary>
    Public NotInheritable Class GS_DomainContext
        Inherits Global.System.ServiceModel.DomainServices.Client.DomainContext
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainContext"/> class.
        '''</summary>
        Public Sub New()
            Me.New(New Global.System.ServiceModel.DomainServices.Client.WebDomainClient(Of IGS_DomainServiceContract)(New System.Uri("H7_PelvoMex-Web-GS_DomainService.svc", System.UriKind.Relative)))
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainContext"/> class.
        '''</summary>
        Public Sub New(ByVal serviceUri As System.Uri)
            Me.New(New Global.System.ServiceModel.DomainServices.Client.WebDomainClient(Of IGS_DomainServiceContract)(serviceUri))
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainContext"/> class.
        '''</summary>
        Public Sub New(ByVal domainClient As Global.System.ServiceModel.DomainServices.Client.DomainClient)
            MyBase.New(domainClient)
        End Sub
        
        '''<summary>
        '''Gets the set of <see cref="Message"/> entities that can be queried
        '''using the current DomainContext.
        '''</summary>
        Public ReadOnly Property Messages() As Global.System.ServiceModel.DomainServices.Client.EntitySet(Of Message)
            Get
                Return MyBase.EntityContainer.GetEntitySet(Of Message)()
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="Person"/> entities that can be queried
        '''using the current DomainContext.
        '''</summary>
        Public ReadOnly Property Persons() As Global.System.ServiceModel.DomainServices.Client.EntitySet(Of Person)
            Get
                Return MyBase.EntityContainer.GetEntitySet(Of Person)()
            End Get
        End Property
        
        '''<summary>
        '''Creates a new <see cref="EntityQuery{Message}"/> to query the 'Get_Enumerable' query.
        '''</summary>
        Public Function Get_EnumerableQuery(ByVal where1 As String) As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Message)
            Dim parameters As Global.System.Collections.Generic.Dictionary(Of String, Object) = New Global.System.Collections.Generic.Dictionary(Of String, Object)()
            parameters.Add("where1", where1)
            Me.ValidateMethod("Get_EnumerableQuery", parameters)
            Dim query As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Message) = MyBase.CreateQuery(Of Message)("Get_Enumerable", parameters, false, true)
            Return query
        End Function
        
        '''<summary>
        '''Creates a new <see cref="EntityQuery{Message}"/> to query the 'GetMessage' query.
        '''</summary>
        Public Function GetMessageQuery() As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Message)
            Me.ValidateMethod("GetMessageQuery", Nothing)
            Dim query As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Message) = MyBase.CreateQuery(Of Message)("GetMessage", Nothing, false, true)
            Return query
        End Function
        
        '''<summary>
        '''Creates a new <see cref="EntityQuery{Person}"/> to query the 'GetPersonByName' query.
        '''</summary>
        Public Function GetPersonByNameQuery(ByVal name As String) As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Person)
            Dim parameters As Global.System.Collections.Generic.Dictionary(Of String, Object) = New Global.System.Collections.Generic.Dictionary(Of String, Object)()
            parameters.Add("name", name)
            Me.ValidateMethod("GetPersonByNameQuery", parameters)
            Dim query As Global.System.ServiceModel.DomainServices.Client.EntityQuery(Of Person) = MyBase.CreateQuery(Of Person)("GetPersonByName", parameters, false, false)
            Return query
        End Function
        
        Protected Overrides Function CreateEntityContainer() As Global.System.ServiceModel.DomainServices.Client.EntityContainer
            Return New GS_DomainContextEntityContainer()
        End Function
        
        '''<summary>
        '''Represents the name to endpoint mapping available to this context.
        '''</summary>
        <Global.System.ServiceModel.ServiceContractAttribute()>  _
        Public Interface IGS_DomainServiceContract
            
            <Global.System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService/Get_Enumerable", ReplyAction:="http://tempuri.org/GS_DomainService/Get_EnumerableResponse"),  _
             Global.System.ServiceModel.FaultContractAttribute(GetType(Global.System.ServiceModel.DomainServices.Client.DomainServiceFault), Action:="http://tempuri.org/GS_DomainService/Get_EnumerableDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             Global.System.ServiceModel.Web.WebGetAttribute()>  _
            Function BeginGet_Enumerable(ByVal where1 As String, ByVal callback As Global.System.AsyncCallback, ByVal asyncState As Object) As Global.System.IAsyncResult
            
            Function EndGet_Enumerable(ByVal result As Global.System.IAsyncResult) As Global.System.ServiceModel.DomainServices.Client.QueryResult(Of Message)
            
            <Global.System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService/GetMessage", ReplyAction:="http://tempuri.org/GS_DomainService/GetMessageResponse"),  _
             Global.System.ServiceModel.FaultContractAttribute(GetType(Global.System.ServiceModel.DomainServices.Client.DomainServiceFault), Action:="http://tempuri.org/GS_DomainService/GetMessageDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             Global.System.ServiceModel.Web.WebGetAttribute()>  _
            Function BeginGetMessage(ByVal callback As Global.System.AsyncCallback, ByVal asyncState As Object) As Global.System.IAsyncResult
            
            Function EndGetMessage(ByVal result As Global.System.IAsyncResult) As Global.System.ServiceModel.DomainServices.Client.QueryResult(Of Message)
            
            <Global.System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService/GetPersonByName", ReplyAction:="http://tempuri.org/GS_DomainService/GetPersonByNameResponse"),  _
             Global.System.ServiceModel.FaultContractAttribute(GetType(Global.System.ServiceModel.DomainServices.Client.DomainServiceFault), Action:="http://tempuri.org/GS_DomainService/GetPersonByNameDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             Global.System.ServiceModel.Web.WebGetAttribute()>  _
            Function BeginGetPersonByName(ByVal name As String, ByVal callback As Global.System.AsyncCallback, ByVal asyncState As Object) As Global.System.IAsyncResult
            
            Function EndGetPersonByName(ByVal result As Global.System.IAsyncResult) As Global.System.ServiceModel.DomainServices.Client.QueryResult(Of Person)
            
        End Interface
        
        '''<summary>
        '''Used to create the EntityContainer that represents this context's data
        '''in the client application.
        '''</summary>
        Friend NotInheritable Class GS_DomainContextEntityContainer
            Inherits Global.System.ServiceModel.DomainServices.Client.EntityContainer
            
            Public Sub New()
                MyBase.New()
                Me.CreateEntitySet(Of Message)(Global.System.ServiceModel.DomainServices.Client.EntitySetOperations.None)
                Me.CreateEntitySet(Of Person)(Global.System.ServiceModel.DomainServices.Client.EntitySetOperations.None)
            End Sub
        End Class
    End Class
End Namespace

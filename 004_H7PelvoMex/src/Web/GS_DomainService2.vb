' Gives the application typed access to a remote domain service through the WCF RIA Services
' DomainContext base class. Each query method puts its arguments into a name-to-value dictionary,
' checks them with ValidateMethod and returns an EntityQuery. That query sends nothing until the
' caller passes it to Load, and its results then land in the EntitySet that the matching property
' returns. Each invoke method starts its call at once and returns an InvokeOperation whose value
' arrives later. The nested interface lists the wire operations that WebDomainClient calls by
' name, and the nested container decides which entity sets accept local adds, edits and removes
' for SubmitChanges.
Imports System.ComponentModel.DataAnnotations
Imports System.ServiceModel
Imports System.ServiceModel.Web
Imports System.ServiceModel.DomainServices.Client
Imports System.ServiceModel.DomainServices.Client.Web

Namespace Web
    
    '''<summary>
    '''The GS_DomainService2 domain context.
    '''</summary>
    Public NotInheritable Partial Class GS_DomainService2
        Inherits DomainContext
        
        #Region "Extensibility Method Definitions"
        
        ''' <summary>
        ''' This method is invoked from the constructor once initialization is complete and
        ''' can be used for further object setup.
        ''' </summary>
        Partial Private Sub OnCreated()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainService2"/> class.
        '''</summary>
        Public Sub New()
            ' The relative address is the server type's full name with each '.' turned into '-',
            ' plus ".svc". For example, H7_PelvoMex.Web.GS_DomainService2 becomes
            ' H7_PelvoMex-Web-GS_DomainService2.svc. Moving or renaming the server class changes
            ' this address. WebDomainClient completes a relative address from the location the
            ' application was loaded from.
            Me.New(New WebDomainClient(Of IGS_DomainService2Contract)(New System.Uri("H7_PelvoMex-Web-GS_DomainService2.svc", UriKind.Relative)))
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainService2"/> class.
        '''</summary>
        '''<param name="serviceUri">The service Uri.</param>
        Public Sub New(ByVal serviceUri As System.Uri)
            ' Takes the same path as the parameterless constructor but uses an address the caller
            ' chooses, which may be absolute or relative. The channel is always typed to
            ' IGS_DomainService2Contract, so the service at that address must expose the
            ' operations that interface lists. Every public constructor ends in the DomainClient
            ' overload below, so OnCreated runs exactly once whichever constructor is called.
            Me.New(New WebDomainClient(Of IGS_DomainService2Contract)(serviceUri))
        End Sub
        
        '''<summary>
        '''Initializes a new instance of the <see cref="GS_DomainService2"/> class.
        '''</summary>
        '''<param name="domainClient">The DomainClient instance to use for this context.</param>
        Public Sub New(ByVal domainClient As System.ServiceModel.DomainServices.Client.DomainClient)
            ' The base constructor stores the client that every query, invoke and submit on this
            ' context goes through. DomainContext rejects Nothing with ArgumentNullException, so a
            ' missing client fails here, before OnCreated is reached.
            MyBase.New(domainClient)
            ' Runs last so that setup code placed in OnCreated sees a fully built base context.
            ' OnCreated is a partial method, and when no implementing body is compiled with it,
            ' Visual Basic removes this call.
            Me.OnCreated
        End Sub
        
        '''<summary>
        '''Gets the set of <see cref="T_Account_License"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Account_Licenses() As EntitySet(Of T_Account_License)
            Get
                ' Every entity property reads from the one container this context owns, so
                ' repeated reads return the same set. This set was created with Add, Edit and
                ' Remove, so changes made to its entities are tracked and sent by SubmitChanges.
                ' GetT_Account_LicenseQuery, the Clear_, koyukey and Where queries, and the three
                ' Update_T_Account_License queries all load into it.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Account_License)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="Numeric"/> entities on this context.
        '''</summary>
        Public ReadOnly Property Numerics() As EntitySet(Of Numeric)
            Get
                ' Collects the results of every Numeric query: the counts, the Exist checks, and
                ' the delete, insert, update and mail operations. The set was created with
                ' EntitySetOperations.None, so adding, editing or removing through it raises an
                ' error. It only holds what loads return. Many unrelated queries feed this one
                ' set, so read each LoadOperation's own Entities rather than the whole set.
                Return MyBase.EntityContainer.GetEntitySet(Of Numeric)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Kengen_Rireki"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Kengen_Rirekis() As EntitySet(Of T_Kengen_Rireki)
            Get
                ' Read-only set that only Get_T_Kengen_RirekiQuery fills, because no other query
                ' in this class returns T_Kengen_Rireki. Rows can be shown and filtered on the
                ' client but not changed, and repeating the load merges rows by key instead of
                ' duplicating them.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Kengen_Rireki)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Riyorireki"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Riyorirekis() As EntitySet(Of T_Riyorireki)
            Get
                ' Editable set filled by Get_T_RiyorirekiQuery and GetT_RiyorirekiQuery.
                ' INSERT_T_RiyorirekiQuery and UPDATE_T_RiyorirekiQuery return Numeric, so they
                ' change server data without putting anything here. Entities already loaded keep
                ' their old values until they are loaded again.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Riyorireki)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Hanyo"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Hanyos() As EntitySet(Of T_Hanyo)
            Get
                ' Editable set shared by six queries: GetAdminAccountQuery, the three
                ' GetShosiKubun queries, GetT_HanyoQuery and GetT_Hanyo_where_KubunQuery. After
                ' several of them have run, the set holds a mix of their rows. The
                ' UpdateT_Hanyo_Where_kubun invoke changes server data and returns only a Boolean,
                ' so it does not refresh entities held here.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Hanyo)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="ReturnMessage"/> entities on this context.
        '''</summary>
        Public ReadOnly Property ReturnMessages() As EntitySet(Of ReturnMessage)
            Get
                ' Read-only set for ReturnMessage, filled by GetHanyoKubunQuery,
                ' GetT_Account_FirstQuery and GetT_Log_GroupKubunQuery. Because the three share
                ' it, a caller that needs one query's messages should take them from that load's
                ' Entities.
                Return MyBase.EntityContainer.GetEntitySet(Of ReturnMessage)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="OfflineSettei"/> entities on this context.
        '''</summary>
        Public ReadOnly Property OfflineSetteis() As EntitySet(Of OfflineSettei)
            Get
                ' Read-only set filled by the three OfflineSettei queries. One is keyed by
                ' accountID and two are keyed by koyukey, and their rows merge by entity key in
                ' this one set.
                Return MyBase.EntityContainer.GetEntitySet(Of OfflineSettei)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="RiyouJyoukyou"/> entities on this context.
        '''</summary>
        Public ReadOnly Property RiyouJyoukyous() As EntitySet(Of RiyouJyoukyou)
            Get
                ' Read-only set filled by GetRiyouJyoukyouQuery, GetRiyouJyoukyouByH7Query and
                ' GetRiyouJyoukyouByKoyukeyQuery. All three take shosikubun as their second value,
                ' and their rows collect here together.
                Return MyBase.EntityContainer.GetEntitySet(Of RiyouJyoukyou)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="RiyouJyoukyouCount"/> entities on this context.
        '''</summary>
        Public ReadOnly Property RiyouJyoukyouCounts() As EntitySet(Of RiyouJyoukyouCount)
            Get
                ' Read-only set for RiyouJyoukyouCount, filled by the two koyukey count queries
                ' and by GetRiyouJyoukyouCount_ShosiKubunQuery. The set cannot be edited, so
                ' counts change here only when a query is loaded again.
                Return MyBase.EntityContainer.GetEntitySet(Of RiyouJyoukyouCount)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="Settei"/> entities on this context.
        '''</summary>
        Public ReadOnly Property Setteis() As EntitySet(Of Settei)
            Get
                ' Read-only set filled by GetSetteiQuery and GetSettei_ByPDFURLModeQuery. Both
                ' queries are composable, so the caller can narrow the rows before they arrive.
                Return MyBase.EntityContainer.GetEntitySet(Of Settei)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="ShosekiList"/> entities on this context.
        '''</summary>
        Public ReadOnly Property ShosekiLists() As EntitySet(Of ShosekiList)
            Get
                ' Read-only set filled by GetShosekiListQuery, GetShosekiList_forH7Query and
                ' GetShosekiListBykoyukeyQuery. The first two take accountID and the third takes
                ' koyukey.
                Return MyBase.EntityContainer.GetEntitySet(Of ShosekiList)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Account"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Accounts() As EntitySet(Of T_Account)
            Get
                ' Editable set filled by eleven queries that return T_Account, from
                ' GetT_AccountQuery through the password, Exist, mail and Where variants.
                ' GetT_Account_ExistQuery is not one of them, because it returns Numeric. Edits to
                ' these entities are tracked until SubmitChanges or RejectChanges.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Account)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_contentsmaster"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_contentsmasters() As EntitySet(Of T_contentsmaster)
            Get
                ' Editable set filled by GetT_contentsmasterQuery and
                ' GetT_contentsmaster_OshiraseQuery. Both return the same entity type, so rows
                ' from each merge by key.
                Return MyBase.EntityContainer.GetEntitySet(Of T_contentsmaster)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_contentsmasterkey"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_contentsmasterkeys() As EntitySet(Of T_contentsmasterkey)
            Get
                ' Editable set that only GetT_contentsmasterkeyQuery fills. No query in this class
                ' takes arguments for this type, so any narrowing has to be composed onto that
                ' query.
                Return MyBase.EntityContainer.GetEntitySet(Of T_contentsmasterkey)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Kengen"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Kengens() As EntitySet(Of T_Kengen)
            Get
                ' Editable set filled by GetT_KengenQuery and
                ' GetT_Kengen_WHERE_AccountID_kubunQuery. T_kengen_kubun and the two Taisyou types
                ' live in separate sets of their own.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Kengen)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_kengen_INSERT_Taisyou"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_kengen_INSERT_Taisyous() As EntitySet(Of T_kengen_INSERT_Taisyou)
            Get
                ' Read-only set filled by both GetT_kengen_INSERT_Taisyou_where_accountIDQuery and
                ' GetT_kengen_DELETE_Taisyou_where_accountIDQuery. The DELETE-named query also
                ' yields this type, so after both have run the set holds rows from each. Read each
                ' load's Entities to keep them apart.
                Return MyBase.EntityContainer.GetEntitySet(Of T_kengen_INSERT_Taisyou)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_kengen_kubun"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_kengen_kubuns() As EntitySet(Of T_kengen_kubun)
            Get
                ' Editable set filled by GetT_kengen_kubunQuery,
                ' GetT_kengen_kubun_DELETE_TaisyouQuery and
                ' GetT_Kengen_Kubun_Where_AccountIDQuery. UPDATE_T_kengen_kubunQuery returns
                ' Numeric, so its changes appear here only after one of these three is loaded
                ' again.
                Return MyBase.EntityContainer.GetEntitySet(Of T_kengen_kubun)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_kengen_kubun_INSERT_Taisyou"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_kengen_kubun_INSERT_Taisyous() As EntitySet(Of T_kengen_kubun_INSERT_Taisyou)
            Get
                ' Read-only set that only GetT_kengen_kubun_INSERT_TaisyouQuery fills. The
                ' matching DELETE-named query returns T_kengen_kubun and so fills T_kengen_kubuns
                ' instead.
                Return MyBase.EntityContainer.GetEntitySet(Of T_kengen_kubun_INSERT_Taisyou)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Log"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Logs() As EntitySet(Of T_Log)
            Get
                ' Editable set filled by GetT_LogQuery and GetT_Log_whereKubunQuery.
                ' InsertT_Log_KubunQuery returns Numeric and GetT_Log_GroupKubunQuery returns
                ' ReturnMessage, so neither of them adds rows here.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Log)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_Shoseki"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Shosekis() As EntitySet(Of T_Shoseki)
            Get
                ' Editable set filled by GetT_ShosekiQuery and GetT_Shoseki_where_ShosekiIDQuery.
                ' A single-ID load merges into rows already loaded by the full query.
                Return MyBase.EntityContainer.GetEntitySet(Of T_Shoseki)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_TrialRequest"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_TrialRequests() As EntitySet(Of T_TrialRequest)
            Get
                ' Editable set filled by GetT_TrialRequestQuery and GetT_TrialRequest_WhereQuery.
                ' Entities edited here are sent only by SubmitChanges, not by any query method.
                Return MyBase.EntityContainer.GetEntitySet(Of T_TrialRequest)
            End Get
        End Property
        
        '''<summary>
        '''Gets the set of <see cref="T_User"/> entities on this context.
        '''</summary>
        Public ReadOnly Property T_Users() As EntitySet(Of T_User)
            Get
                ' Editable set filled by seven T_User queries. GetT_User_ExistQuery,
                ' GetT_User_Exist_accountID_koyukeyQuery and GetT_User_TourokuCountQuery return
                ' Numeric, so they are not among the seven.
                Return MyBase.EntityContainer.GetEntitySet(Of T_User)
            End Get
        End Property
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Clear_T_Account_LicenseQuery(accountID As String, userID As String, shosikubunID As String, web_offline As String, mode_admin As Boolean) As EntityQuery(Of T_Account_License)
            ' Arguments are gathered under names that repeat the parameter names of
            ' BeginClear_T_Account_License in the contract, in the same order. Adding, renaming or
            ' reordering a parameter therefore means changing this method, that contract entry and
            ' the server operation together. Dictionary.Add throws ArgumentException on a repeated
            ' key, so each name may appear only once.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("shosikubunID", shosikubunID)
            params.Add("web_offline", web_offline)
            ' mode_admin is a Boolean and is boxed into the Object-valued dictionary. Unlike the
            ' four String values before it, it can never be Nothing.
            params.Add("mode_admin", mode_admin)
            ' ValidateMethod takes this client method's own name, including the Query suffix, so
            ' the framework can find the method and check each argument against any validation
            ' attributes on its parameters. A failed check throws ValidationException here, before
            ' any query object exists.
            Me.ValidateMethod("Clear_T_Account_LicenseQuery", params)
            ' The server name is the client name without the Query suffix. WebDomainClient adds
            ' Begin and End to it to reach BeginClear_T_Account_License and
            ' EndClear_T_Account_License. The false flag marks the query as free of side effects.
            ' The true flag makes it composable, so Where, OrderBy, Skip or Take added by the
            ' caller are sent along and applied on the server.
            Return Me.CreateQuery(Of T_Account_License)("Clear_T_Account_License", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Clear_T_Account_License_koyukeyQuery(koyukey As String, userID As String, shosikubunID As String, web_offline As String, mode_admin As Boolean) As EntityQuery(Of T_Account_License)
            ' Has the same five-value shape as Clear_T_Account_LicenseQuery, except that koyukey
            ' takes the first place that accountID holds there. koyukey is also the first
            ' parameter of BeginClear_T_Account_License_koyukey.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            params.Add("userID", userID)
            params.Add("shosikubunID", shosikubunID)
            params.Add("web_offline", web_offline)
            params.Add("mode_admin", mode_admin)
            Me.ValidateMethod("Clear_T_Account_License_koyukeyQuery", params)
            ' Returns T_Account_License like its sibling, so both fill the T_Account_Licenses set.
            ' A returned row whose key is already present merges into the existing entity instead
            ' of appearing twice.
            Return Me.CreateQuery(Of T_Account_License)("Clear_T_Account_License_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Delete_T_Account_License_ByshosekiIDQuery(accountID As String, userID As String, shosekiID As String) As EntityQuery(Of Numeric)
            ' Three String values keyed accountID, userID and shosekiID. The lower-case s matches
            ' BeginDelete_T_Account_License_ByshosekiID, while most other queries here use
            ' ShosekiID as the key.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("shosekiID", shosekiID)
            ' The validation name must be spelled exactly as this method is declared, suffix
            ' included, or the framework cannot find the method.
            Me.ValidateMethod("Delete_T_Account_License_ByshosekiIDQuery", params)
            ' The final false makes this query non-composable: query operators such as Where or
            ' Take cannot be added, so it must be loaded as built. Its Numeric result goes into
            ' the shared Numerics set. Like every query here it is flagged as free of side
            ' effects, and its contract entry carries WebGetAttribute, so the call goes out as an
            ' HTTP GET.
            Return Me.CreateQuery(Of Numeric)("Delete_T_Account_License_ByshosekiID", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function DELETE_T_kengen_DELETE_Taisyou_where_accountIDQuery(accountID As String, company As String) As EntityQuery(Of Numeric)
            ' accountID and company are the only two values. The same pair, under the same keys
            ' and in the same order, is sent by GetT_kengen_DELETE_Taisyou_where_accountIDQuery,
            ' GetT_kengen_INSERT_Taisyou_where_accountIDQuery and
            ' INSERT_T_kengen_INSERT_Taisyou_where_accountIDQuery, so callers can build all four
            ' from one pair of strings.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            ' The upper-case DELETE prefix is part of this method's declared name, and the
            ' validation string repeats it unchanged.
            Me.ValidateMethod("DELETE_T_kengen_DELETE_Taisyou_where_accountIDQuery", params)
            ' Non-composable and returning Numeric, like the other DELETE, INSERT and UPDATE
            ' queries in this class. The server name must match the suffix of
            ' BeginDELETE_T_kengen_DELETE_Taisyou_where_accountID letter for letter, capitals
            ' included.
            Return Me.CreateQuery(Of Numeric)("DELETE_T_kengen_DELETE_Taisyou_where_accountID", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function DELETE_T_kengen_kubun_DELETE_TaisyouQuery() As EntityQuery(Of Numeric)
            ' With no arguments, Nothing is passed in place of a dictionary, so validation has no
            ' values to check.
            Me.ValidateMethod("DELETE_T_kengen_kubun_DELETE_TaisyouQuery", Nothing)
            ' Nothing again stands for the parameter set, so
            ' BeginDELETE_T_kengen_kubun_DELETE_Taisyou receives only callback and asyncState. The
            ' query is non-composable, and its Numeric result joins the shared Numerics set.
            Return Me.CreateQuery(Of Numeric)("DELETE_T_kengen_kubun_DELETE_Taisyou", Nothing, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function DELETE_T_UserQuery(userID As String) As EntityQuery(Of Numeric)
            ' userID is a String here, as in INSERT_T_UserQuery, while
            ' UpdateT_User_ComputerNameQuery and GetT_Account_License_WhereQuery declare it as
            ' Integer. Each contract entry uses the same type as its client method, so the type
            ' has to change in both places if it changes at all.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("userID", userID)
            Me.ValidateMethod("DELETE_T_UserQuery", params)
            ' The single Numeric result is mixed into the Numerics set with every other Numeric
            ' query, so read it from this load's own Entities.
            Return Me.CreateQuery(Of Numeric)("DELETE_T_User", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Get_T_Kengen_RirekiQuery(accountID As String, ShosekiID As String, Year As String, Month As String, Koshinbi As String, Syori As String) As EntityQuery(Of T_Kengen_Rireki)
            ' Six String values: accountID, ShosekiID, Year, Month, Koshinbi and Syori. Year and
            ' Month are text here, while INSERT_T_RiyorirekiQuery and UPDATE_T_RiyorirekiQuery
            ' take them as Decimal. A caller using both must convert between the two forms.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("ShosekiID", ShosekiID)
            params.Add("Year", Year)
            params.Add("Month", Month)
            params.Add("Koshinbi", Koshinbi)
            params.Add("Syori", Syori)
            ' Six entries in the dictionary are matched against the parameters of this method, so
            ' a validation attribute added to any of them is checked here on every call.
            Me.ValidateMethod("Get_T_Kengen_RirekiQuery", params)
            ' BeginGet_T_Kengen_Rireki therefore takes eight arguments: these six in this order,
            ' then callback and asyncState. The result type sits in a read-only set, so loaded
            ' rows can be shown but not edited.
            Return Me.CreateQuery(Of T_Kengen_Rireki)("Get_T_Kengen_Rireki", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Get_T_RiyorirekiQuery(AccountID As String, ShosekiID As String, Year As String, Month As String, dateS As String, dateE As String, web_or_offline As String, hostName As String) As EntityQuery(Of T_Riyorireki)
            ' Eight String values, the largest set after GetT_TrialRequest_WhereQuery and
            ' InsertT_User_Quaviro_PelvoMexQuery. dateS and dateE are passed as text and are
            ' neither parsed nor compared here, so a reversed range reaches the server unchanged.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("AccountID", AccountID)
            params.Add("ShosekiID", ShosekiID)
            params.Add("Year", Year)
            params.Add("Month", Month)
            params.Add("dateS", dateS)
            params.Add("dateE", dateE)
            ' This method and INSERT_T_RiyorirekiQuery use the key web_or_offline. The
            ' Clear_T_Account_License queries use web_offline and Update_T_Account_LicenseQuery
            ' uses web. Each key matches only its own contract entry, so they cannot be swapped.
            params.Add("web_or_offline", web_or_offline)
            params.Add("hostName", hostName)
            Me.ValidateMethod("Get_T_RiyorirekiQuery", params)
            ' Composable, so a caller can add OrderBy or Skip and Take to page through the rows.
            ' Those operators are applied on the server to what the operation returns, and the
            ' results fill the editable T_Riyorirekis set.
            Return Me.CreateQuery(Of T_Riyorireki)("Get_T_Riyorireki", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetAdminAccountQuery() As EntityQuery(Of T_Hanyo)
            ' No arguments, so validation receives Nothing and has no values to check.
            Me.ValidateMethod("GetAdminAccountQuery", Nothing)
            ' Returns T_Hanyo rather than T_Account, so its rows share the T_Hanyos set with the
            ' GetShosiKubun and GetT_Hanyo queries. Taking this load's own Entities keeps its rows
            ' apart from theirs.
            Return Me.CreateQuery(Of T_Hanyo)("GetAdminAccount", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetHanyoKubunQuery() As EntityQuery(Of ReturnMessage)
            ' Takes no values. ValidateMethod still runs so that a missing or misspelled name
            ' fails at once on the client.
            Me.ValidateMethod("GetHanyoKubunQuery", Nothing)
            ' Produces ReturnMessage entities, which share the read-only ReturnMessages set with
            ' GetT_Account_FirstQuery and GetT_Log_GroupKubunQuery. Unlike
            ' GetT_Account_FirstQuery, this query is composable.
            Return Me.CreateQuery(Of ReturnMessage)("GetHanyoKubun", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetOfflineSetteiQuery(accountID As String) As EntityQuery(Of OfflineSettei)
            ' accountID is the single value. The two koyukey variants below take a koyukey
            ' instead, and all three load OfflineSettei into the same read-only set.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetOfflineSetteiQuery", params)
            ' Composable, so a caller can add Take(1) and have the limit applied on the server
            ' before any rows are sent.
            Return Me.CreateQuery(Of OfflineSettei)("GetOfflineSettei", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetOfflineSettei_koyukeyQuery(koyukey As String) As EntityQuery(Of OfflineSettei)
            ' koyukey is the only value, and it is also the only value sent by
            ' GetOfflineSettei_koyukeyForQuaviroQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetOfflineSettei_koyukeyQuery", params)
            ' Differs from GetOfflineSettei_koyukeyForQuaviroQuery only in the operation name it
            ' selects. The request carries the same single value in both cases.
            Return Me.CreateQuery(Of OfflineSettei)("GetOfflineSettei_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetOfflineSettei_koyukeyForQuaviroQuery(koyukey As String) As EntityQuery(Of OfflineSettei)
            ' Takes the same one-key dictionary as the previous query. Only the operation names
            ' below tell the two apart.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            ' The validation name and the server name differ only by the Query suffix. If either
            ' is changed without the other, validation cannot find this method or WebDomainClient
            ' cannot find BeginGetOfflineSettei_koyukeyForQuaviro.
            Me.ValidateMethod("GetOfflineSettei_koyukeyForQuaviroQuery", params)
            ' Results merge into OfflineSetteis with rows from the other two OfflineSettei
            ' queries.
            Return Me.CreateQuery(Of OfflineSettei)("GetOfflineSettei_koyukeyForQuaviro", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouQuery(accountID As String, shosikubun As String) As EntityQuery(Of RiyouJyoukyou)
            ' accountID then shosikubun. GetRiyouJyoukyouByH7Query sends the identical pair, and
            ' GetRiyouJyoukyouCount_ShosiKubunQuery sends it too but returns counts.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("shosikubun", shosikubun)
            Me.ValidateMethod("GetRiyouJyoukyouQuery", params)
            ' Loads into RiyouJyoukyous, a read-only set that the ByH7 and ByKoyukey queries also
            ' fill, so the set can hold rows from all three.
            Return Me.CreateQuery(Of RiyouJyoukyou)("GetRiyouJyoukyou", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouByH7Query(accountID As String, shosikubun As String) As EntityQuery(Of RiyouJyoukyou)
            ' Same keys in the same order as GetRiyouJyoukyouQuery. A caller can switch between
            ' the two by changing only the method called.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("shosikubun", shosikubun)
            Me.ValidateMethod("GetRiyouJyoukyouByH7Query", params)
            ' Only the operation name separates this query from GetRiyouJyoukyouQuery. The result
            ' type, composability and read-only target set are the same.
            Return Me.CreateQuery(Of RiyouJyoukyou)("GetRiyouJyoukyouByH7", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouByKoyukeyQuery(koyukey As String, shosikubun As String) As EntityQuery(Of RiyouJyoukyou)
            ' koyukey takes the first place that accountID holds in the two sibling queries.
            ' shosikubun keeps its lower-case key.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            params.Add("shosikubun", shosikubun)
            Me.ValidateMethod("GetRiyouJyoukyouByKoyukeyQuery", params)
            ' Composable and read-only like the other two RiyouJyoukyou queries. Loading it for a
            ' different koyukey adds to the set rather than replacing what is there.
            Return Me.CreateQuery(Of RiyouJyoukyou)("GetRiyouJyoukyouByKoyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouCount_koyukeyQuery(koyukey As String) As EntityQuery(Of RiyouJyoukyouCount)
            ' A single koyukey value. The same dictionary is sent by
            ' GetRiyouJyoukyouCount_koyukey_SiriesQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetRiyouJyoukyouCount_koyukeyQuery", params)
            ' RiyouJyoukyouCount results are composable here, so the caller can filter or sort
            ' them on the server before they reach the read-only RiyouJyoukyouCounts set.
            Return Me.CreateQuery(Of RiyouJyoukyouCount)("GetRiyouJyoukyouCount_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouCount_koyukey_SiriesQuery(koyukey As String) As EntityQuery(Of RiyouJyoukyouCount)
            ' Same koyukey-only request as GetRiyouJyoukyouCount_koyukeyQuery, aimed at the
            ' _Siries operation.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetRiyouJyoukyouCount_koyukey_SiriesQuery", params)
            ' Results from both koyukey count queries land in one set, so keep each
            ' LoadOperation's Entities to tell them apart.
            Return Me.CreateQuery(Of RiyouJyoukyouCount)("GetRiyouJyoukyouCount_koyukey_Siries", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetRiyouJyoukyouCount_ShosiKubunQuery(accountID As String, shosikubun As String) As EntityQuery(Of RiyouJyoukyouCount)
            ' accountID and shosikubun, the same pair that GetRiyouJyoukyouQuery sends. The
            ' operation name writes ShosiKubun with a capital K, but the key stays lower-case.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("shosikubun", shosikubun)
            Me.ValidateMethod("GetRiyouJyoukyouCount_ShosiKubunQuery", params)
            ' Returns RiyouJyoukyouCount rather than RiyouJyoukyou, so its rows go to
            ' RiyouJyoukyouCounts even though the parameters match GetRiyouJyoukyouQuery.
            Return Me.CreateQuery(Of RiyouJyoukyouCount)("GetRiyouJyoukyouCount_ShosiKubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetSetteiQuery() As EntityQuery(Of Settei)
            ' No values to validate; Nothing is passed as the parameter set.
            Me.ValidateMethod("GetSetteiQuery", Nothing)
            ' Composable with no arguments, so a caller narrows the Settei rows by composing
            ' operators onto it. GetSettei_ByPDFURLModeQuery selects with a value instead.
            Return Me.CreateQuery(Of Settei)("GetSettei", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetSettei_ByPDFURLModeQuery(PDFURLMode As String) As EntityQuery(Of Settei)
            ' PDFURLMode is the only key, capitals included, matching the parameter of
            ' BeginGetSettei_ByPDFURLMode.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("PDFURLMode", PDFURLMode)
            Me.ValidateMethod("GetSettei_ByPDFURLModeQuery", params)
            ' Both Settei queries fill the read-only Setteis set, where rows with the same key
            ' merge.
            Return Me.CreateQuery(Of Settei)("GetSettei_ByPDFURLMode", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosekiListQuery(accountID As String) As EntityQuery(Of ShosekiList)
            ' accountID only. GetShosekiList_forH7Query sends the same single value to a different
            ' operation.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetShosekiListQuery", params)
            ' ShosekiList rows go into a read-only set, so they can be displayed but not changed
            ' locally.
            Return Me.CreateQuery(Of ShosekiList)("GetShosekiList", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosekiList_forH7Query(accountID As String) As EntityQuery(Of ShosekiList)
            ' Same one-value dictionary as GetShosekiListQuery. The two are told apart only by
            ' operation name.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetShosekiList_forH7Query", params)
            ' Results merge into ShosekiLists with those of the other two list queries.
            Return Me.CreateQuery(Of ShosekiList)("GetShosekiList_forH7", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosekiListBykoyukeyQuery(koyukey As String) As EntityQuery(Of ShosekiList)
            ' koyukey replaces accountID, with its lower-case key. The method name writes it
            ' Bykoyukey and the server name repeats that spelling.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetShosekiListBykoyukeyQuery", params)
            ' Composable, so a caller can sort or page the list on the server.
            Return Me.CreateQuery(Of ShosekiList)("GetShosekiListBykoyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosiKubunQuery() As EntityQuery(Of T_Hanyo)
            ' No arguments; validation gets Nothing.
            Me.ValidateMethod("GetShosiKubunQuery", Nothing)
            ' Returns T_Hanyo rows into the shared editable T_Hanyos set.
            ' GetShosiKubun_WithAllQuery and GetShosiKubun_ShosekikubunQuery write to the same
            ' set.
            Return Me.CreateQuery(Of T_Hanyo)("GetShosiKubun", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosiKubun_ShosekikubunQuery(shosekikubun As String) As EntityQuery(Of T_Hanyo)
            ' shosekikubun is the only value. It is spelled with "shoseki" here, while the
            ' RiyouJyoukyou queries use shosikubun.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("shosekikubun", shosekikubun)
            Me.ValidateMethod("GetShosiKubun_ShosekikubunQuery", params)
            ' The three GetShosiKubun queries differ in arguments and operation name but share the
            ' result type and target set.
            Return Me.CreateQuery(Of T_Hanyo)("GetShosiKubun_Shosekikubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetShosiKubun_WithAllQuery() As EntityQuery(Of T_Hanyo)
            ' Another argument-free query. Any selection beyond what the operation itself returns
            ' must be composed onto it.
            Me.ValidateMethod("GetShosiKubun_WithAllQuery", Nothing)
            ' Composable, returning T_Hanyo rows into T_Hanyos.
            Return Me.CreateQuery(Of T_Hanyo)("GetShosiKubun_WithAll", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_AccountQuery() As EntityQuery(Of T_Account)
            ' Takes no arguments, so any narrowing comes from operators the caller composes. Those
            ' operators run on the server before rows are sent.
            Me.ValidateMethod("GetT_AccountQuery", Nothing)
            ' Loads into the editable T_Accounts set, which ten other queries in this class also
            ' fill.
            Return Me.CreateQuery(Of T_Account)("GetT_Account", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_account_passwordQuery(account As String, password As String, Openmode As String) As EntityQuery(Of T_Account)
            ' Three String values keyed account, password and Openmode. The capital O in Openmode
            ' is repeated in the two variants below and in all three contract entries.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("account", account)
            params.Add("password", password)
            params.Add("Openmode", Openmode)
            ' Validation runs against this method's three parameters before the query object is
            ' built.
            Me.ValidateMethod("GetT_Account_account_passwordQuery", params)
            ' Composable, and loaded into the editable T_Accounts set alongside rows from the
            ' other ten T_Account queries.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_account_password", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_account_password_SyosekiIDQuery(account As String, password As String, syosekiID As String, Openmode As String) As EntityQuery(Of T_Account)
            ' The three values of GetT_Account_account_passwordQuery with syosekiID placed third,
            ' before Openmode. That position mirrors BeginGetT_Account_account_password_SyosekiID,
            ' so it must not move on its own.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("account", account)
            params.Add("password", password)
            params.Add("syosekiID", syosekiID)
            params.Add("Openmode", Openmode)
            ' The validation name carries the SyosekiID spelling of this method's name, not the
            ' shosekiID key used elsewhere.
            Me.ValidateMethod("GetT_Account_account_password_SyosekiIDQuery", params)
            ' Same result type and target set as the base password query. Only the extra value and
            ' the operation name differ.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_account_password_SyosekiID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_account_password_SyosekikubunQuery(account As String, password As String, syosekikubun As String, Openmode As String) As EntityQuery(Of T_Account)
            ' Four values, with syosekikubun third, before Openmode, matching
            ' BeginGetT_Account_account_password_Syosekikubun.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("account", account)
            params.Add("password", password)
            params.Add("syosekikubun", syosekikubun)
            params.Add("Openmode", Openmode)
            Me.ValidateMethod("GetT_Account_account_password_SyosekikubunQuery", params)
            ' Returns T_Account like its two siblings, so rows from all three merge in T_Accounts.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_account_password_Syosekikubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_accout_ExistQuery(accountID As String, account As String) As EntityQuery(Of T_Account)
            ' accountID and account, the same pair that GetT_Account_ExistQuery sends.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("account", account)
            Me.ValidateMethod("GetT_Account_accout_ExistQuery", params)
            ' Returns T_Account entities where GetT_Account_ExistQuery returns a Numeric, so a
            ' caller that needs the rows themselves uses this one. The server name keeps the
            ' accout spelling of this method's name.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_accout_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_ExistQuery(accountID As String, account As String) As EntityQuery(Of Numeric)
            ' Same two keys as GetT_Account_accout_ExistQuery, in the same order.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("account", account)
            Me.ValidateMethod("GetT_Account_ExistQuery", params)
            ' Returns Numeric but, unlike most Numeric queries here, is composable. Operators can
            ' therefore be added, and the result goes into the shared Numerics set.
            Return Me.CreateQuery(Of Numeric)("GetT_Account_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_FirstQuery(accountID As String, cyumonNinsyokey As String) As EntityQuery(Of ReturnMessage)
            ' accountID and cyumonNinsyokey. The second key is also the name used by the
            ' UPDATE_cyumonNinsyokey operations.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("cyumonNinsyokey", cyumonNinsyokey)
            Me.ValidateMethod("GetT_Account_FirstQuery", params)
            ' The only non-composable query here that does not return Numeric. Its ReturnMessage
            ' result cannot be narrowed with operators and lands in the ReturnMessages set.
            Return Me.CreateQuery(Of ReturnMessage)("GetT_Account_First", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_QuaviroQuery() As EntityQuery(Of T_Account)
            ' No arguments, so validation gets Nothing.
            Me.ValidateMethod("GetT_Account_QuaviroQuery", Nothing)
            ' Returns T_Account rows into T_Accounts. GetT_AccountQuery, which also takes no
            ' arguments, differs only in the operation it selects.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_Quaviro", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_LicenseQuery() As EntityQuery(Of T_Account_License)
            ' No values; Nothing is passed for validation.
            Me.ValidateMethod("GetT_Account_LicenseQuery", Nothing)
            ' Loads T_Account_License rows into the editable T_Account_Licenses set, so their
            ' edits can later be submitted.
            Return Me.CreateQuery(Of T_Account_License)("GetT_Account_License", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_License_koyukeyQuery(koyukey As String) As EntityQuery(Of T_Account_License)
            ' A single koyukey value, also sent by GetT_Account_License_koyukey_AutoInsertQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_Account_License_koyukeyQuery", params)
            ' Composable, so the caller can filter the licence rows on the server.
            Return Me.CreateQuery(Of T_Account_License)("GetT_Account_License_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_License_koyukey_AutoInsertQuery(koyukey As String) As EntityQuery(Of T_Account_License)
            ' Same one-value dictionary as GetT_Account_License_koyukeyQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_Account_License_koyukey_AutoInsertQuery", params)
            ' Flagged, like every query here, as having no side effects and as composable. Only
            ' the server operation name differs from the previous query.
            Return Me.CreateQuery(Of T_Account_License)("GetT_Account_License_koyukey_AutoInsert", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_License_WhereQuery(userAccount As String, userID As Integer) As EntityQuery(Of T_Account_License)
            ' userAccount is a String and userID an Integer, matching
            ' BeginGetT_Account_License_Where. The Clear_ and Update_ licence queries pass userID
            ' as a String, so the same caller value may need converting.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("userAccount", userAccount)
            params.Add("userID", userID)
            ' userID is boxed as an Integer, so it is never Nothing. Zero or negative numbers pass
            ' through unchanged.
            Me.ValidateMethod("GetT_Account_License_WhereQuery", params)
            ' Results join the editable T_Account_Licenses set.
            Return Me.CreateQuery(Of T_Account_License)("GetT_Account_License_Where", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_mail_ExistQuery(accountID As String, account As String, email As String) As EntityQuery(Of T_Account)
            ' accountID, account and email, in the order of BeginGetT_Account_mail_Exist.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("account", account)
            params.Add("email", email)
            Me.ValidateMethod("GetT_Account_mail_ExistQuery", params)
            ' Returns T_Account rows, not a Numeric, though its name ends in Exist like
            ' GetT_Account_ExistQuery.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_mail_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_mail_ShisekiID_ExistQuery(account As String, email As String, ShosekiID As String) As EntityQuery(Of T_Account)
            ' account, email and ShosekiID. There is no accountID here, unlike
            ' GetT_Account_mail_ExistQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("account", account)
            params.Add("email", email)
            params.Add("ShosekiID", ShosekiID)
            Me.ValidateMethod("GetT_Account_mail_ShisekiID_ExistQuery", params)
            ' The server name keeps the ShisekiID spelling of this method's name, and the contract
            ' entry uses the same spelling.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_mail_ShisekiID_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_Where_accountIDQuery(accountID As String) As EntityQuery(Of T_Account)
            ' accountID is the only value. The key is written in lower case, as in most
            ' accountID-based queries here.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetT_Account_Where_accountIDQuery", params)
            ' Composable and returning T_Account rows into T_Accounts.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_Where_accountID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_Where_company_kengenkubunQuery(accountID As String, company As String, tel As String, Shosikubun As String, year As String, month As String, mailMemo As String) As EntityQuery(Of T_Account)
            ' Seven String values: accountID, company, tel, Shosikubun, year, month and mailMemo.
            ' Shosikubun has a capital S, and year and month are lower-case, whereas
            ' Get_T_Kengen_RirekiQuery uses Year and Month. Each key must match its own contract
            ' entry.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            params.Add("tel", tel)
            params.Add("Shosikubun", Shosikubun)
            params.Add("year", year)
            params.Add("month", month)
            params.Add("mailMemo", mailMemo)
            ' All seven values are checked against this method's parameters before the query is
            ' built.
            Me.ValidateMethod("GetT_Account_Where_company_kengenkubunQuery", params)
            ' BeginGetT_Account_Where_company_kengenkubun takes nine arguments: these seven, then
            ' callback and asyncState. Results join T_Accounts.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_Where_company_kengenkubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Account_Where_Like_companyQuery(accountID As String, company As String, Tel As String) As EntityQuery(Of T_Account)
            ' accountID, company and Tel. Tel has a capital T, while
            ' GetT_Account_Where_company_kengenkubunQuery uses tel.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            params.Add("Tel", Tel)
            Me.ValidateMethod("GetT_Account_Where_Like_companyQuery", params)
            ' Returns T_Account rows, composable, into the shared editable set.
            Return Me.CreateQuery(Of T_Account)("GetT_Account_Where_Like_company", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_contentsmasterQuery() As EntityQuery(Of T_contentsmaster)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_contentsmasterQuery", Nothing)
            ' GetT_contentsmaster_OshiraseQuery returns the same entity type, so rows from both
            ' merge in T_contentsmasters.
            Return Me.CreateQuery(Of T_contentsmaster)("GetT_contentsmaster", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_contentsmaster_OshiraseQuery(mode As String) As EntityQuery(Of T_contentsmaster)
            ' mode is the only value, and the key is lower-case.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("mode", mode)
            Me.ValidateMethod("GetT_contentsmaster_OshiraseQuery", params)
            ' Composable, loading into the editable T_contentsmasters set.
            Return Me.CreateQuery(Of T_contentsmaster)("GetT_contentsmaster_Oshirase", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_contentsmasterkeyQuery() As EntityQuery(Of T_contentsmasterkey)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_contentsmasterkeyQuery", Nothing)
            ' The only query for T_contentsmasterkey. Its rows go into an editable set.
            Return Me.CreateQuery(Of T_contentsmasterkey)("GetT_contentsmasterkey", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_HanyoQuery() As EntityQuery(Of T_Hanyo)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_HanyoQuery", Nothing)
            ' Loads every row the operation returns into T_Hanyos, alongside rows from the other
            ' five T_Hanyo queries.
            Return Me.CreateQuery(Of T_Hanyo)("GetT_Hanyo", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Hanyo_where_KubunQuery(kubun As String) As EntityQuery(Of T_Hanyo)
            ' kubun is the only value, lower-case here. UpdateT_Hanyo_Where_kubun sends a kubun
            ' under the same key.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("kubun", kubun)
            Me.ValidateMethod("GetT_Hanyo_where_KubunQuery", params)
            ' Composable. An invoke of UpdateT_Hanyo_Where_kubun changes server rows but does not
            ' refresh what this query has already loaded.
            Return Me.CreateQuery(Of T_Hanyo)("GetT_Hanyo_where_Kubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_KengenQuery() As EntityQuery(Of T_Kengen)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_KengenQuery", Nothing)
            ' Loads T_Kengen rows into their editable set, which
            ' GetT_Kengen_WHERE_AccountID_kubunQuery also fills.
            Return Me.CreateQuery(Of T_Kengen)("GetT_Kengen", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_kengen_DELETE_Taisyou_where_accountIDQuery(accountID As String, company As String) As EntityQuery(Of T_kengen_INSERT_Taisyou)
            ' accountID and company, the same pair as the other three Taisyou-where-accountID
            ' queries.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            Me.ValidateMethod("GetT_kengen_DELETE_Taisyou_where_accountIDQuery", params)
            ' Returns T_kengen_INSERT_Taisyou even though its name says DELETE, so its rows share
            ' the read-only T_kengen_INSERT_Taisyous set with those of the INSERT-named query.
            Return Me.CreateQuery(Of T_kengen_INSERT_Taisyou)("GetT_kengen_DELETE_Taisyou_where_accountID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_kengen_INSERT_Taisyou_where_accountIDQuery(accountID As String, company As String) As EntityQuery(Of T_kengen_INSERT_Taisyou)
            ' Same two keys and order as GetT_kengen_DELETE_Taisyou_where_accountIDQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            Me.ValidateMethod("GetT_kengen_INSERT_Taisyou_where_accountIDQuery", params)
            ' Composable, filling the same read-only set as the DELETE-named query above.
            Return Me.CreateQuery(Of T_kengen_INSERT_Taisyou)("GetT_kengen_INSERT_Taisyou_where_accountID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_kengen_kubunQuery() As EntityQuery(Of T_kengen_kubun)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_kengen_kubunQuery", Nothing)
            ' Loads into T_kengen_kubuns, an editable set that two other queries also fill.
            Return Me.CreateQuery(Of T_kengen_kubun)("GetT_kengen_kubun", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_kengen_kubun_DELETE_TaisyouQuery() As EntityQuery(Of T_kengen_kubun)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_kengen_kubun_DELETE_TaisyouQuery", Nothing)
            ' Returns T_kengen_kubun, not a Taisyou type, so its rows join those of
            ' GetT_kengen_kubunQuery.
            Return Me.CreateQuery(Of T_kengen_kubun)("GetT_kengen_kubun_DELETE_Taisyou", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_kengen_kubun_INSERT_TaisyouQuery() As EntityQuery(Of T_kengen_kubun_INSERT_Taisyou)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_kengen_kubun_INSERT_TaisyouQuery", Nothing)
            ' The only query returning T_kengen_kubun_INSERT_Taisyou. Its rows go into a read-only
            ' set, unlike the DELETE counterpart above.
            Return Me.CreateQuery(Of T_kengen_kubun_INSERT_Taisyou)("GetT_kengen_kubun_INSERT_Taisyou", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Kengen_Kubun_Where_AccountIDQuery(AccountID As String) As EntityQuery(Of T_kengen_kubun)
            ' The key is AccountID with a capital A, matching
            ' BeginGetT_Kengen_Kubun_Where_AccountID.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("AccountID", AccountID)
            Me.ValidateMethod("GetT_Kengen_Kubun_Where_AccountIDQuery", params)
            ' Returns T_kengen_kubun rows into the same editable set as the two queries above.
            Return Me.CreateQuery(Of T_kengen_kubun)("GetT_Kengen_Kubun_Where_AccountID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Kengen_WHERE_AccountID_kubunQuery(AccountID As String, kubun As String) As EntityQuery(Of T_Kengen)
            ' AccountID, then kubun, in the contract's order.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("AccountID", AccountID)
            params.Add("kubun", kubun)
            Me.ValidateMethod("GetT_Kengen_WHERE_AccountID_kubunQuery", params)
            ' Returns T_Kengen, composable, into T_Kengens.
            Return Me.CreateQuery(Of T_Kengen)("GetT_Kengen_WHERE_AccountID_kubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_LogQuery() As EntityQuery(Of T_Log)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_LogQuery", Nothing)
            ' Loads T_Log rows into their editable set, which GetT_Log_whereKubunQuery also fills.
            Return Me.CreateQuery(Of T_Log)("GetT_Log", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Log_GroupKubunQuery() As EntityQuery(Of ReturnMessage)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_Log_GroupKubunQuery", Nothing)
            ' Returns ReturnMessage, not T_Log, so its rows go to ReturnMessages.
            Return Me.CreateQuery(Of ReturnMessage)("GetT_Log_GroupKubun", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Log_whereKubunQuery(hidukeS As String, hidukeE As String, kubun01 As String, kubun02 As String, biko As String, yobi01 As String, yobi02 As String, hostName As String) As EntityQuery(Of T_Log)
            ' Eight String values: hidukeS, hidukeE, kubun01, kubun02, biko, yobi01, yobi02 and
            ' hostName. InsertT_Log_KubunQuery writes the shared ones as Kubun01, Kubun02 and
            ' Biko. Each method's keys follow its own contract entry.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("hidukeS", hidukeS)
            params.Add("hidukeE", hidukeE)
            params.Add("kubun01", kubun01)
            params.Add("kubun02", kubun02)
            params.Add("biko", biko)
            params.Add("yobi01", yobi01)
            params.Add("yobi02", yobi02)
            params.Add("hostName", hostName)
            ' All eight values are validated against this method's parameters first.
            Me.ValidateMethod("GetT_Log_whereKubunQuery", params)
            ' BeginGetT_Log_whereKubun takes ten arguments, these eight plus callback and
            ' asyncState. Composable results join T_Logs.
            Return Me.CreateQuery(Of T_Log)("GetT_Log_whereKubun", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_RiyorirekiQuery() As EntityQuery(Of T_Riyorireki)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_RiyorirekiQuery", Nothing)
            ' Returns the same type as Get_T_RiyorirekiQuery. The two server names differ only by
            ' an underscore after Get, so spelling matters here.
            Return Me.CreateQuery(Of T_Riyorireki)("GetT_Riyorireki", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_ShosekiQuery() As EntityQuery(Of T_Shoseki)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_ShosekiQuery", Nothing)
            ' Loads every T_Shoseki row the operation returns. Compose Where or Take to narrow
            ' them on the server.
            Return Me.CreateQuery(Of T_Shoseki)("GetT_Shoseki", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_Shoseki_where_ShosekiIDQuery(ShosekiID As String) As EntityQuery(Of T_Shoseki)
            ' ShosekiID is the only value, with a capital S.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("ShosekiID", ShosekiID)
            Me.ValidateMethod("GetT_Shoseki_where_ShosekiIDQuery", params)
            ' Rows join T_Shosekis, merging by key with rows from GetT_ShosekiQuery.
            Return Me.CreateQuery(Of T_Shoseki)("GetT_Shoseki_where_ShosekiID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_TrialRequestQuery() As EntityQuery(Of T_TrialRequest)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_TrialRequestQuery", Nothing)
            ' Loads into the editable T_TrialRequests set.
            Return Me.CreateQuery(Of T_TrialRequest)("GetT_TrialRequest", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_TrialRequest_WhereQuery(dateS As String, dateE As String, requestShosi As String, company As String, busyo As String, name As String, tel As String, email As String, syanaibiko As String, yobi01 As String) As EntityQuery(Of T_TrialRequest)
            ' Ten String values, the most of any method here: dateS, dateE, requestShosi, company,
            ' busyo, name, tel, email, syanaibiko and yobi01. BeginGetT_TrialRequest_Where
            ' therefore takes twelve arguments once callback and asyncState are added.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("dateS", dateS)
            params.Add("dateE", dateE)
            params.Add("requestShosi", requestShosi)
            params.Add("company", company)
            params.Add("busyo", busyo)
            params.Add("name", name)
            params.Add("tel", tel)
            params.Add("email", email)
            params.Add("syanaibiko", syanaibiko)
            params.Add("yobi01", yobi01)
            ' Validation covers all ten parameters. None of them is tested here for emptiness.
            Me.ValidateMethod("GetT_TrialRequest_WhereQuery", params)
            ' Composable, returning T_TrialRequest rows into their editable set.
            Return Me.CreateQuery(Of T_TrialRequest)("GetT_TrialRequest_Where", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_UserQuery() As EntityQuery(Of T_User)
            ' No values; Nothing is passed.
            Me.ValidateMethod("GetT_UserQuery", Nothing)
            ' Returns T_User rows into the editable T_Users set, which six other queries also
            ' fill.
            Return Me.CreateQuery(Of T_User)("GetT_User", Nothing, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_accountID_KoyukeyQuery(accountID As String, koyukey As String) As EntityQuery(Of T_User)
            ' accountID, then koyukey. GetT_User_Exist_accountID_koyukeyQuery sends the same pair.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_User_accountID_KoyukeyQuery", params)
            ' Returns the T_User rows themselves. The Exist variant with the same arguments
            ' returns a Numeric.
            Return Me.CreateQuery(Of T_User)("GetT_User_accountID_Koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_ExistQuery(koyukey As String) As EntityQuery(Of Numeric)
            ' koyukey only, the same value that GetT_User_KoyukeyQuery and
            ' GetT_User_Where_koyukeyQuery send.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_User_ExistQuery", params)
            ' Returns Numeric but is composable, like GetT_Account_ExistQuery.
            Return Me.CreateQuery(Of Numeric)("GetT_User_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_Exist_accountID_koyukeyQuery(accountID As String, koyukey As String) As EntityQuery(Of Numeric)
            ' accountID and koyukey, in the order of GetT_User_accountID_KoyukeyQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_User_Exist_accountID_koyukeyQuery", params)
            ' Numeric and composable. The result joins the shared Numerics set.
            Return Me.CreateQuery(Of Numeric)("GetT_User_Exist_accountID_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_Quaviro_ByKoyukeyQuery(KoyuKey As String) As EntityQuery(Of T_User)
            ' The key is KoyuKey with two capitals, matching the parameter of
            ' BeginGetT_User_Quaviro_ByKoyukey. The other koyukey queries use the lower-case form.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("KoyuKey", KoyuKey)
            Me.ValidateMethod("GetT_User_Quaviro_ByKoyukeyQuery", params)
            ' Returns T_User rows into T_Users.
            Return Me.CreateQuery(Of T_User)("GetT_User_Quaviro_ByKoyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_KoyukeyQuery(koyukey As String) As EntityQuery(Of T_User)
            ' koyukey only, lower-case.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_User_KoyukeyQuery", params)
            ' Same argument as GetT_User_Where_koyukeyQuery; only the operation name differs.
            Return Me.CreateQuery(Of T_User)("GetT_User_Koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_mail_ExistQuery(accountID As String, userID As String, name As String, email As String) As EntityQuery(Of T_User)
            ' accountID, userID, name and email, in the order of BeginGetT_User_mail_Exist. userID
            ' is a String here.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("name", name)
            params.Add("email", email)
            Me.ValidateMethod("GetT_User_mail_ExistQuery", params)
            ' Returns T_User rows, not a Numeric, despite the Exist in its name.
            Return Me.CreateQuery(Of T_User)("GetT_User_mail_Exist", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_TourokuCountQuery(accountID As String) As EntityQuery(Of Numeric)
            ' accountID only.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetT_User_TourokuCountQuery", params)
            ' Non-composable, so no operators can be added. The single Numeric result lands in
            ' Numerics.
            Return Me.CreateQuery(Of Numeric)("GetT_User_TourokuCount", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_Where_AccountIDQuery(accountID As String) As EntityQuery(Of T_User)
            ' The key is lower-case accountID, although the method name writes AccountID.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            Me.ValidateMethod("GetT_User_Where_AccountIDQuery", params)
            ' Composable, returning T_User rows.
            Return Me.CreateQuery(Of T_User)("GetT_User_Where_AccountID", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function GetT_User_Where_koyukeyQuery(koyukey As String) As EntityQuery(Of T_User)
            ' koyukey only.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            Me.ValidateMethod("GetT_User_Where_koyukeyQuery", params)
            ' Results merge in T_Users with those of the other koyukey user queries.
            Return Me.CreateQuery(Of T_User)("GetT_User_Where_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Insert_T_Account_LicenceQuery(accountID As String, userID As String, shosikubun As String) As EntityQuery(Of Numeric)
            ' accountID, userID and shosikubun. The key is shosikubun here, while the Clear_ and
            ' Update_ licence queries send shosikubunID.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("shosikubun", shosikubun)
            Me.ValidateMethod("Insert_T_Account_LicenceQuery", params)
            ' The server name keeps the Licence spelling of this method's name. It is
            ' non-composable and returns Numeric.
            Return Me.CreateQuery(Of Numeric)("Insert_T_Account_Licence", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function INSERT_T_kengen_INSERT_Taisyou_where_accountIDQuery(accountID As String, company As String) As EntityQuery(Of Numeric)
            ' The same accountID and company pair as the matching Get and DELETE queries.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("company", company)
            Me.ValidateMethod("INSERT_T_kengen_INSERT_Taisyou_where_accountIDQuery", params)
            ' Non-composable, returning Numeric. Rows already loaded into T_kengen_INSERT_Taisyous
            ' stay unchanged until that query is loaded again.
            Return Me.CreateQuery(Of Numeric)("INSERT_T_kengen_INSERT_Taisyou_where_accountID", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function INSERT_T_kengen_kubun_INSERT_TaisyouQuery() As EntityQuery(Of Numeric)
            ' No values; Nothing is passed.
            Me.ValidateMethod("INSERT_T_kengen_kubun_INSERT_TaisyouQuery", Nothing)
            ' Non-composable, returning Numeric. BeginINSERT_T_kengen_kubun_INSERT_Taisyou
            ' receives only callback and asyncState.
            Return Me.CreateQuery(Of Numeric)("INSERT_T_kengen_kubun_INSERT_Taisyou", Nothing, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function INSERT_T_RiyorirekiQuery(AccountID As String, userID As Integer, ShosekiID As String, Year As Decimal, Month As Decimal, UniqueKey As String, web_or_offline As String) As EntityQuery(Of Numeric)
            ' Seven values of mixed types: AccountID String, userID Integer, ShosekiID String,
            ' Year and Month Decimal, UniqueKey String and web_or_offline String. An Integer 3
            ' passed as Month widens to the Decimal 3 before it is boxed.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("AccountID", AccountID)
            params.Add("userID", userID)
            params.Add("ShosekiID", ShosekiID)
            params.Add("Year", Year)
            params.Add("Month", Month)
            params.Add("UniqueKey", UniqueKey)
            params.Add("web_or_offline", web_or_offline)
            ' Validation runs over all seven values, including the boxed Integer and Decimal ones.
            Me.ValidateMethod("INSERT_T_RiyorirekiQuery", params)
            ' Non-composable, returning Numeric. UPDATE_T_RiyorirekiQuery sends the same first six
            ' values without web_or_offline.
            Return Me.CreateQuery(Of Numeric)("INSERT_T_Riyorireki", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function INSERT_T_UserQuery(accountID As String, userID As String) As EntityQuery(Of Numeric)
            ' accountID and userID, both Strings.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            Me.ValidateMethod("INSERT_T_UserQuery", params)
            ' Non-composable, returning Numeric into Numerics.
            Return Me.CreateQuery(Of Numeric)("INSERT_T_User", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function InsertT_Log_KubunQuery(Kubun01 As String, Kubun02 As String, Biko As String, yobi01 As String, yobi02 As String) As EntityQuery(Of Numeric)
            ' Kubun01, Kubun02 and Biko are capitalised, and yobi01 and yobi02 are not. The
            ' spelling follows BeginInsertT_Log_Kubun, not GetT_Log_whereKubunQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("Kubun01", Kubun01)
            params.Add("Kubun02", Kubun02)
            params.Add("Biko", Biko)
            params.Add("yobi01", yobi01)
            params.Add("yobi02", yobi02)
            Me.ValidateMethod("InsertT_Log_KubunQuery", params)
            ' Non-composable, returning Numeric. Log rows already loaded into T_Logs are not
            ' refreshed by this call.
            Return Me.CreateQuery(Of Numeric)("InsertT_Log_Kubun", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function InsertT_User_Quaviro_PelvoMexQuery(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, address As String, company As String, tel As String) As EntityQuery(Of Numeric)
            ' Nine String values. The first six use the same keys and order as
            ' InsertT_User_name_mailQuery, followed by address, company and tel.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            params.Add("busyo", busyo)
            params.Add("name", name)
            params.Add("email", email)
            params.Add("jyotai", jyotai)
            params.Add("address", address)
            params.Add("company", company)
            params.Add("tel", tel)
            ' All nine values are validated against this method's parameters.
            Me.ValidateMethod("InsertT_User_Quaviro_PelvoMexQuery", params)
            ' BeginInsertT_User_Quaviro_PelvoMex takes eleven arguments with callback and
            ' asyncState. The query is non-composable and returns Numeric.
            Return Me.CreateQuery(Of Numeric)("InsertT_User_Quaviro_PelvoMex", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function InsertT_User_name_mailQuery(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String) As EntityQuery(Of Numeric)
            ' Six Strings; the same keys as the first six of InsertT_User_Quaviro_PelvoMexQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            params.Add("busyo", busyo)
            params.Add("name", name)
            params.Add("email", email)
            params.Add("jyotai", jyotai)
            Me.ValidateMethod("InsertT_User_name_mailQuery", params)
            ' Non-composable, returning Numeric. The pcname and PelvoMex variants send the same
            ' first six values to other operations.
            Return Me.CreateQuery(Of Numeric)("InsertT_User_name_mail", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function InsertT_User_name_mail_PCName_PelvoMexQuery(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, pcname As String) As EntityQuery(Of Numeric)
            ' The six user keys of InsertT_User_name_mailQuery, with pcname added last. Its
            ' position matches BeginInsertT_User_name_mail_PCName_PelvoMex.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            params.Add("busyo", busyo)
            params.Add("name", name)
            params.Add("email", email)
            params.Add("jyotai", jyotai)
            params.Add("pcname", pcname)
            Me.ValidateMethod("InsertT_User_name_mail_PCName_PelvoMexQuery", params)
            ' Non-composable, returning Numeric into Numerics.
            Return Me.CreateQuery(Of Numeric)("InsertT_User_name_mail_PCName_PelvoMex", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function InsertT_User_name_mail_PelvoMexQuery(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String) As EntityQuery(Of Numeric)
            ' Same keys as InsertT_User_name_mailQuery, but selects
            ' InsertT_User_name_mail_PelvoMex.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("koyukey", koyukey)
            params.Add("busyo", busyo)
            params.Add("name", name)
            params.Add("email", email)
            params.Add("jyotai", jyotai)
            Me.ValidateMethod("InsertT_User_name_mail_PelvoMexQuery", params)
            ' Non-composable and returning Numeric, like the other three user-insert queries.
            Return Me.CreateQuery(Of Numeric)("InsertT_User_name_mail_PelvoMex", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function SendMailQuery(Scope As String, lstAccountID() As String, MailTypeNo As String, year As String, month As String, skipPosition As Integer) As EntityQuery(Of Numeric)
            ' Six values. lstAccountID is a String array stored as one dictionary value, and
            ' skipPosition is an Integer.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("Scope", Scope)
            ' The whole array goes in under one key, so the server operation receives it as a
            ' single parameter rather than one value per account.
            params.Add("lstAccountID", lstAccountID)
            params.Add("MailTypeNo", MailTypeNo)
            params.Add("year", year)
            params.Add("month", month)
            params.Add("skipPosition", skipPosition)
            ' Validation sees the array as one argument, the same as any other value.
            Me.ValidateMethod("SendMailQuery", params)
            ' BeginSendMail takes eight arguments once callback and asyncState are added. The
            ' query is non-composable and returns Numeric.
            Return Me.CreateQuery(Of Numeric)("SendMail", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function SendMail_forH7Query(Scope As String, lstAccountID() As String, MailTypeNo As String, year As String, month As String, skipPosition As Integer) As EntityQuery(Of Numeric)
            ' Identical keys, types and order to SendMailQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("Scope", Scope)
            params.Add("lstAccountID", lstAccountID)
            params.Add("MailTypeNo", MailTypeNo)
            params.Add("year", year)
            params.Add("month", month)
            params.Add("skipPosition", skipPosition)
            Me.ValidateMethod("SendMail_forH7Query", params)
            ' Only the operation name differs from SendMailQuery, so the same arguments can be
            ' sent to either.
            Return Me.CreateQuery(Of Numeric)("SendMail_forH7", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function SendMail_forH7_SyosekiIDQuery(Scope As String, lstAccountID() As String, MailTypeNo As String, SyosekiID As String, skipPosition As Integer) As EntityQuery(Of Numeric)
            ' Five values: SyosekiID takes the place of year and month from the other two mail
            ' queries, and skipPosition stays last.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("Scope", Scope)
            params.Add("lstAccountID", lstAccountID)
            params.Add("MailTypeNo", MailTypeNo)
            params.Add("SyosekiID", SyosekiID)
            params.Add("skipPosition", skipPosition)
            Me.ValidateMethod("SendMail_forH7_SyosekiIDQuery", params)
            ' BeginSendMail_forH7_SyosekiID takes seven arguments in all. The query is
            ' non-composable and returns Numeric.
            Return Me.CreateQuery(Of Numeric)("SendMail_forH7_SyosekiID", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokeyQuery() As EntityQuery(Of Numeric)
            ' No values; Nothing is passed.
            Me.ValidateMethod("UPDATE_cyumonNinsyokeyQuery", Nothing)
            ' Non-composable, returning Numeric. The three UPDATE_cyumonNinsyokey invoke
            ' operations below are separate calls that return a String instead.
            Return Me.CreateQuery(Of Numeric)("UPDATE_cyumonNinsyokey", Nothing, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Update_T_Account_LicenseQuery(accountID As String, userID As String, shosikubunID As String, web As String) As EntityQuery(Of T_Account_License)
            ' accountID, userID, shosikubunID and web. The key web differs from the web_offline
            ' used by the Clear_ licence queries.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("shosikubunID", shosikubunID)
            params.Add("web", web)
            Me.ValidateMethod("Update_T_Account_LicenseQuery", params)
            ' Unlike most update-style queries here, this one returns T_Account_License rows and
            ' is composable. Its results refresh matching entities in T_Account_Licenses.
            Return Me.CreateQuery(Of T_Account_License)("Update_T_Account_License", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Update_T_Account_License_ListQuery(accountID As String, userID As String, dic As System.Collections.Generic.Dictionary(Of String, Boolean)) As EntityQuery(Of T_Account_License)
            ' dic is a Dictionary(Of String, Boolean) stored whole under one key, beside accountID
            ' and userID.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("dic", dic)
            Me.ValidateMethod("Update_T_Account_License_ListQuery", params)
            ' Returns T_Account_License rows, composable, into the editable set.
            Return Me.CreateQuery(Of T_Account_License)("Update_T_Account_License_List", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function Update_T_Account_License_List_koyukeyQuery(koyukey As String, dic As System.Collections.Generic.Dictionary(Of String, Boolean)) As EntityQuery(Of T_Account_License)
            ' koyukey replaces accountID and userID. dic keeps the same Dictionary(Of String,
            ' Boolean) type.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("koyukey", koyukey)
            params.Add("dic", dic)
            Me.ValidateMethod("Update_T_Account_License_List_koyukeyQuery", params)
            ' Results merge into T_Account_Licenses like those of the other licence queries.
            Return Me.CreateQuery(Of T_Account_License)("Update_T_Account_License_List_koyukey", params, false, true)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_T_kengen_kubunQuery(accountID As String, dic As System.Collections.Generic.Dictionary(Of String, String)) As EntityQuery(Of Numeric)
            ' accountID and a Dictionary(Of String, String) stored whole under the key dic. It
            ' differs from the Boolean-valued dic of the licence list queries.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("dic", dic)
            Me.ValidateMethod("UPDATE_T_kengen_kubunQuery", params)
            ' Non-composable, returning Numeric. Rows already loaded into T_kengen_kubuns are not
            ' refreshed by this query.
            Return Me.CreateQuery(Of Numeric)("UPDATE_T_kengen_kubun", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_T_RiyorirekiQuery(AccountID As String, userID As Integer, ShosekiID As String, Year As Decimal, Month As Decimal, UniqueKey As String) As EntityQuery(Of Numeric)
            ' The same six keys and types as INSERT_T_RiyorirekiQuery, without web_or_offline.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("AccountID", AccountID)
            params.Add("userID", userID)
            params.Add("ShosekiID", ShosekiID)
            params.Add("Year", Year)
            params.Add("Month", Month)
            params.Add("UniqueKey", UniqueKey)
            ' Validation covers the Integer and Decimal values as well as the Strings.
            Me.ValidateMethod("UPDATE_T_RiyorirekiQuery", params)
            ' Non-composable, returning Numeric into Numerics.
            Return Me.CreateQuery(Of Numeric)("UPDATE_T_Riyorireki", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function UpdateT_Account_YukoLicenseQuery() As EntityQuery(Of Numeric)
            ' No values; Nothing is passed.
            Me.ValidateMethod("UpdateT_Account_YukoLicenseQuery", Nothing)
            ' Non-composable, returning Numeric. BeginUpdateT_Account_YukoLicense receives only
            ' callback and asyncState.
            Return Me.CreateQuery(Of Numeric)("UpdateT_Account_YukoLicense", Nothing, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Query operation using the specified name and parameters.
        '''</summary>
        Public Function UpdateT_User_ComputerNameQuery(accountID As String, userID As Integer, computername As String) As EntityQuery(Of Numeric)
            ' accountID String, userID Integer and computername String, in the order of
            ' BeginUpdateT_User_ComputerName.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("accountID", accountID)
            params.Add("userID", userID)
            params.Add("computername", computername)
            Me.ValidateMethod("UpdateT_User_ComputerNameQuery", params)
            ' Non-composable, returning Numeric. T_User rows already loaded keep their old values.
            Return Me.CreateQuery(Of Numeric)("UpdateT_User_ComputerName", params, false, false)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GeneratePassword(length As Integer, ByVal callback As System.Action(Of InvokeOperation(Of String)), ByVal userState As Object) As InvokeOperation(Of String)
            ' length is the only argument. It is sent as given, including zero or a negative
            ' number, since nothing here tests it beyond ValidateMethod.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("length", length)
            ' The invoke operation's own name has no Query suffix, so the same string serves for
            ' validation and for the call.
            Me.ValidateMethod("GeneratePassword", params)
            ' Unlike the queries, this call starts as soon as it is made. true flags it as having
            ' side effects, and its contract entry has no WebGetAttribute, so it goes out as a
            ' POST. callback runs when the call completes, with userState passed back, and Value
            ' holds the returned String once IsComplete is true and HasError is false.
            Return MyBase.InvokeOperation(Of String)("GeneratePassword", GetType(String), params, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GeneratePassword(length As Integer) As InvokeOperation(Of String)
            ' Same dictionary as the callback overload. The two overloads differ only in how the
            ' result is delivered.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("length", length)
            Me.ValidateMethod("GeneratePassword", params)
            ' Calls the untyped base overload with no callback or state and casts the result. The
            ' cast relies on the base returning a typed operation for the String return type. The
            ' caller waits for Completed or polls IsComplete before reading Value.
            Return CType(MyBase.InvokeOperation("GeneratePassword", GetType(String), params, true, Nothing, Nothing), InvokeOperation(Of String))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GetDateNow(ByVal callback As System.Action(Of InvokeOperation(Of DateTime)), ByVal userState As Object) As InvokeOperation(Of DateTime)
            ' No arguments, so validation receives Nothing.
            Me.ValidateMethod("GetDateNow", Nothing)
            ' The contract's EndGetDateNow is declared As Date, which is Visual Basic's name for
            ' DateTime, so the return type matches. The value comes from the server call and is
            ' read from Value after completion.
            Return MyBase.InvokeOperation(Of DateTime)("GetDateNow", GetType(DateTime), Nothing, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GetDateNow() As InvokeOperation(Of DateTime)
            ' Same validation as the callback overload.
            Me.ValidateMethod("GetDateNow", Nothing)
            ' No callback is attached, so completion must be observed through the returned
            ' operation's Completed event or IsComplete flag.
            Return CType(MyBase.InvokeOperation("GetDateNow", GetType(DateTime), Nothing, true, Nothing, Nothing), InvokeOperation(Of DateTime))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GetIP(ByVal callback As System.Action(Of InvokeOperation(Of String)), ByVal userState As Object) As InvokeOperation(Of String)
            ' No arguments. The returned String arrives through callback and Value once the call
            ' completes.
            Me.ValidateMethod("GetIP", Nothing)
            ' Sent with side effects and without WebGetAttribute in the contract, like every
            ' invoke method here.
            Return MyBase.InvokeOperation(Of String)("GetIP", GetType(String), Nothing, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function GetIP() As InvokeOperation(Of String)
            ' Same call without a callback.
            Me.ValidateMethod("GetIP", Nothing)
            ' Casts the untyped operation to InvokeOperation(Of String); Value stays unset until
            ' completion.
            Return CType(MyBase.InvokeOperation("GetIP", GetType(String), Nothing, true, Nothing, Nothing), InvokeOperation(Of String))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_accountID_withMailSend(taisyo_accountID As String, MailSendMode As Boolean, NisyoKeyYukoKikan As Integer, ByVal callback As System.Action(Of InvokeOperation(Of String)), ByVal userState As Object) As InvokeOperation(Of String)
            ' Three values: taisyo_accountID String, MailSendMode Boolean and NisyoKeyYukoKikan
            ' Integer, in the order of BeginUPDATE_cyumonNinsyokey_accountID_withMailSend.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("taisyo_accountID", taisyo_accountID)
            params.Add("MailSendMode", MailSendMode)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            ' Validation covers the three values before the call is started.
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_accountID_withMailSend", params)
            ' Returns a String through the callback. This invoke differs from the non-composable
            ' UPDATE_cyumonNinsyokeyQuery, which returns Numeric through Load.
            Return MyBase.InvokeOperation(Of String)("UPDATE_cyumonNinsyokey_accountID_withMailSend", GetType(String), params, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_accountID_withMailSend(taisyo_accountID As String, MailSendMode As Boolean, NisyoKeyYukoKikan As Integer) As InvokeOperation(Of String)
            ' Same three values as the callback overload.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("taisyo_accountID", taisyo_accountID)
            params.Add("MailSendMode", MailSendMode)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_accountID_withMailSend", params)
            ' No callback; the String result must be read from the returned operation after
            ' completion.
            Return CType(MyBase.InvokeOperation("UPDATE_cyumonNinsyokey_accountID_withMailSend", GetType(String), params, true, Nothing, Nothing), InvokeOperation(Of String))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_NoMailSend(NisyoKeyYukoKikan As Integer, ByVal callback As System.Action(Of InvokeOperation(Of String)), ByVal userState As Object) As InvokeOperation(Of String)
            ' NisyoKeyYukoKikan is the only value. It is an Integer, so zero or negative numbers
            ' pass through unchanged.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_NoMailSend", params)
            ' Same String-returning invoke shape as the withMailSend variants, with only one
            ' argument.
            Return MyBase.InvokeOperation(Of String)("UPDATE_cyumonNinsyokey_NoMailSend", GetType(String), params, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_NoMailSend(NisyoKeyYukoKikan As Integer) As InvokeOperation(Of String)
            ' Same single value as the callback overload.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_NoMailSend", params)
            ' No callback; observe completion through the returned operation.
            Return CType(MyBase.InvokeOperation("UPDATE_cyumonNinsyokey_NoMailSend", GetType(String), params, true, Nothing, Nothing), InvokeOperation(Of String))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_withMailSend(MailSendMode As Boolean, NisyoKeyYukoKikan As Integer, ByVal callback As System.Action(Of InvokeOperation(Of String)), ByVal userState As Object) As InvokeOperation(Of String)
            ' MailSendMode then NisyoKeyYukoKikan. This is the accountID variant without its first
            ' value.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("MailSendMode", MailSendMode)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_withMailSend", params)
            ' Returns a String through the callback when the server call completes.
            Return MyBase.InvokeOperation(Of String)("UPDATE_cyumonNinsyokey_withMailSend", GetType(String), params, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UPDATE_cyumonNinsyokey_withMailSend(MailSendMode As Boolean, NisyoKeyYukoKikan As Integer) As InvokeOperation(Of String)
            ' Same two values as the callback overload.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("MailSendMode", MailSendMode)
            params.Add("NisyoKeyYukoKikan", NisyoKeyYukoKikan)
            Me.ValidateMethod("UPDATE_cyumonNinsyokey_withMailSend", params)
            ' No callback; the String result is read from Value after completion.
            Return CType(MyBase.InvokeOperation("UPDATE_cyumonNinsyokey_withMailSend", GetType(String), params, true, Nothing, Nothing), InvokeOperation(Of String))
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UpdateT_Hanyo_Where_kubun(kubun As String, value As Integer, ByVal callback As System.Action(Of InvokeOperation(Of Boolean)), ByVal userState As Object) As InvokeOperation(Of Boolean)
            ' kubun String and value Integer. The key kubun matches the one sent by
            ' GetT_Hanyo_where_KubunQuery.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("kubun", kubun)
            params.Add("value", value)
            Me.ValidateMethod("UpdateT_Hanyo_Where_kubun", params)
            ' Returns a Boolean. T_Hanyo entities already loaded are not updated by this call, so
            ' reload them to see the change.
            Return MyBase.InvokeOperation(Of Boolean)("UpdateT_Hanyo_Where_kubun", GetType(Boolean), params, true, callback, userState)
        End Function
        
        '''<summary>
        '''Creates a new Invoke operation using the specified name and parameters.
        '''</summary>
        Public Function UpdateT_Hanyo_Where_kubun(kubun As String, value As Integer) As InvokeOperation(Of Boolean)
            ' Same two values as the callback overload.
            Dim params As System.Collections.Generic.Dictionary(Of String, Object) = New System.Collections.Generic.Dictionary(Of String, Object)
            params.Add("kubun", kubun)
            params.Add("value", value)
            Me.ValidateMethod("UpdateT_Hanyo_Where_kubun", params)
            ' Casts the untyped operation to InvokeOperation(Of Boolean). Value reads False until
            ' the call completes.
            Return CType(MyBase.InvokeOperation("UpdateT_Hanyo_Where_kubun", GetType(Boolean), params, true, Nothing, Nothing), InvokeOperation(Of Boolean))
        End Function
        
        '''<summary>
        '''Creates a new <see cref="EntityContainer"/> to be used by this <see cref="DomainContext"/>.
        '''</summary>
        Protected Overrides Function CreateEntityContainer() As EntityContainer
            ' The base class calls this to build the container behind every EntitySet property.
            ' Returning a new container gives each context its own sets, so entities loaded
            ' through one context instance are not seen through another.
            Return New GS_DomainService2EntityContainer
        End Function
        
        '''<summary>
        '''Contains the generated service interface for submitting changes.
        '''</summary>
        <ServiceContractAttribute()>  _
        Public Interface IGS_DomainService2Contract
            
            '''<summary>
            '''Invokes the Clear_T_Account_License operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Clear_T_Account_LicenseDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Clear_T_Account_License", ReplyAction:="http://tempuri.org/GS_DomainService2/Clear_T_Account_LicenseResponse")>  _
            Function BeginClear_T_Account_License(accountID As String, userID As String, shosikubunID As String, web_offline As String, mode_admin As Boolean, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Clear_T_Account_License operation.
            '''</summary>
            Function EndClear_T_Account_License(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the Clear_T_Account_License_koyukey operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Clear_T_Account_License_koyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Clear_T_Account_License_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/Clear_T_Account_License_koyukeyResponse")>  _
            Function BeginClear_T_Account_License_koyukey(koyukey As String, userID As String, shosikubunID As String, web_offline As String, mode_admin As Boolean, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Clear_T_Account_License_koyukey operation.
            '''</summary>
            Function EndClear_T_Account_License_koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the Delete_T_Account_License_ByshosekiID operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Delete_T_Account_License_ByshosekiIDDomainServic" & _ 
                "eFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Delete_T_Account_License_ByshosekiID", ReplyAction:="http://tempuri.org/GS_DomainService2/Delete_T_Account_License_ByshosekiIDResponse")>  _
            Function BeginDelete_T_Account_License_ByshosekiID(accountID As String, userID As String, shosekiID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Delete_T_Account_License_ByshosekiID operation.
            '''</summary>
            Function EndDelete_T_Account_License_ByshosekiID(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the DELETE_T_kengen_DELETE_Taisyou_where_accountID operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_DELETE_Taisyou_where_accountIDDomai" & _ 
                "nServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_DELETE_Taisyou_where_accountID", ReplyAction:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_DELETE_Taisyou_where_accountIDResponse")>  _
            Function BeginDELETE_T_kengen_DELETE_Taisyou_where_accountID(accountID As String, company As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the DELETE_T_kengen_DELETE_Taisyou_where_accountID operation.
            '''</summary>
            Function EndDELETE_T_kengen_DELETE_Taisyou_where_accountID(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the DELETE_T_kengen_kubun_DELETE_Taisyou operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_kubun_DELETE_TaisyouDomainServic" & _ 
                "eFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_kubun_DELETE_Taisyou", ReplyAction:="http://tempuri.org/GS_DomainService2/DELETE_T_kengen_kubun_DELETE_TaisyouResponse")>  _
            Function BeginDELETE_T_kengen_kubun_DELETE_Taisyou(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the DELETE_T_kengen_kubun_DELETE_Taisyou operation.
            '''</summary>
            Function EndDELETE_T_kengen_kubun_DELETE_Taisyou(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the DELETE_T_User operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/DELETE_T_UserDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/DELETE_T_User", ReplyAction:="http://tempuri.org/GS_DomainService2/DELETE_T_UserResponse")>  _
            Function BeginDELETE_T_User(userID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the DELETE_T_User operation.
            '''</summary>
            Function EndDELETE_T_User(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the GeneratePassword operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GeneratePasswordDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GeneratePassword", ReplyAction:="http://tempuri.org/GS_DomainService2/GeneratePasswordResponse")>  _
            Function BeginGeneratePassword(length As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GeneratePassword operation.
            '''</summary>
            Function EndGeneratePassword(ByVal result As IAsyncResult) As String
            
            '''<summary>
            '''Invokes the Get_T_Kengen_Rireki operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Get_T_Kengen_RirekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Get_T_Kengen_Rireki", ReplyAction:="http://tempuri.org/GS_DomainService2/Get_T_Kengen_RirekiResponse")>  _
            Function BeginGet_T_Kengen_Rireki(accountID As String, ShosekiID As String, Year As String, Month As String, Koshinbi As String, Syori As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Get_T_Kengen_Rireki operation.
            '''</summary>
            Function EndGet_T_Kengen_Rireki(ByVal result As IAsyncResult) As QueryResult(Of T_Kengen_Rireki)
            
            '''<summary>
            '''Invokes the Get_T_Riyorireki operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Get_T_RiyorirekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Get_T_Riyorireki", ReplyAction:="http://tempuri.org/GS_DomainService2/Get_T_RiyorirekiResponse")>  _
            Function BeginGet_T_Riyorireki(AccountID As String, ShosekiID As String, Year As String, Month As String, dateS As String, dateE As String, web_or_offline As String, hostName As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Get_T_Riyorireki operation.
            '''</summary>
            Function EndGet_T_Riyorireki(ByVal result As IAsyncResult) As QueryResult(Of T_Riyorireki)
            
            '''<summary>
            '''Invokes the GetAdminAccount operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetAdminAccount", ReplyAction:="http://tempuri.org/GS_DomainService2/GetAdminAccountResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetAdminAccountDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetAdminAccount(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetAdminAccount operation.
            '''</summary>
            Function EndGetAdminAccount(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetDateNow operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetDateNow", ReplyAction:="http://tempuri.org/GS_DomainService2/GetDateNowResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetDateNowDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetDateNow(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetDateNow operation.
            '''</summary>
            Function EndGetDateNow(ByVal result As IAsyncResult) As Date
            
            '''<summary>
            '''Invokes the GetHanyoKubun operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetHanyoKubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetHanyoKubunResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetHanyoKubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetHanyoKubun(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetHanyoKubun operation.
            '''</summary>
            Function EndGetHanyoKubun(ByVal result As IAsyncResult) As QueryResult(Of ReturnMessage)
            
            '''<summary>
            '''Invokes the GetIP operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetIP", ReplyAction:="http://tempuri.org/GS_DomainService2/GetIPResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetIPDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetIP(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetIP operation.
            '''</summary>
            Function EndGetIP(ByVal result As IAsyncResult) As String
            
            '''<summary>
            '''Invokes the GetOfflineSettei operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetOfflineSetteiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetOfflineSettei", ReplyAction:="http://tempuri.org/GS_DomainService2/GetOfflineSetteiResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetOfflineSettei(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetOfflineSettei operation.
            '''</summary>
            Function EndGetOfflineSettei(ByVal result As IAsyncResult) As QueryResult(Of OfflineSettei)
            
            '''<summary>
            '''Invokes the GetOfflineSettei_koyukey operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukeyResponse")>  _
            Function BeginGetOfflineSettei_koyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetOfflineSettei_koyukey operation.
            '''</summary>
            Function EndGetOfflineSettei_koyukey(ByVal result As IAsyncResult) As QueryResult(Of OfflineSettei)
            
            '''<summary>
            '''Invokes the GetOfflineSettei_koyukeyForQuaviro operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukeyForQuaviroDomainServic" & _ 
                "eFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukeyForQuaviro", ReplyAction:="http://tempuri.org/GS_DomainService2/GetOfflineSettei_koyukeyForQuaviroResponse")>  _
            Function BeginGetOfflineSettei_koyukeyForQuaviro(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetOfflineSettei_koyukeyForQuaviro operation.
            '''</summary>
            Function EndGetOfflineSettei_koyukeyForQuaviro(ByVal result As IAsyncResult) As QueryResult(Of OfflineSettei)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyou operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyou", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouResponse")>  _
            Function BeginGetRiyouJyoukyou(accountID As String, shosikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyou operation.
            '''</summary>
            Function EndGetRiyouJyoukyou(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyou)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouByH7 operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByH7DomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByH7", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByH7Response")>  _
            Function BeginGetRiyouJyoukyouByH7(accountID As String, shosikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouByH7 operation.
            '''</summary>
            Function EndGetRiyouJyoukyouByH7(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyou)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouByKoyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByKoyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByKoyukeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouByKoyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetRiyouJyoukyouByKoyukey(koyukey As String, shosikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouByKoyukey operation.
            '''</summary>
            Function EndGetRiyouJyoukyouByKoyukey(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyou)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_koyukey operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetRiyouJyoukyouCount_koyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_koyukey operation.
            '''</summary>
            Function EndGetRiyouJyoukyouCount_koyukey(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyouCount)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_koyukey_Siries operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukey_Siries", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukey_SiriesResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_koyukey_SiriesDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetRiyouJyoukyouCount_koyukey_Siries(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_koyukey_Siries operation.
            '''</summary>
            Function EndGetRiyouJyoukyouCount_koyukey_Siries(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyouCount)
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_ShosiKubun operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_ShosiKubunDomainServiceFau" & _ 
                "lt", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_ShosiKubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetRiyouJyoukyouCount_ShosiKubunResponse")>  _
            Function BeginGetRiyouJyoukyouCount_ShosiKubun(accountID As String, shosikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetRiyouJyoukyouCount_ShosiKubun operation.
            '''</summary>
            Function EndGetRiyouJyoukyouCount_ShosiKubun(ByVal result As IAsyncResult) As QueryResult(Of RiyouJyoukyouCount)
            
            '''<summary>
            '''Invokes the GetSettei operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetSettei", ReplyAction:="http://tempuri.org/GS_DomainService2/GetSetteiResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetSetteiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetSettei(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetSettei operation.
            '''</summary>
            Function EndGetSettei(ByVal result As IAsyncResult) As QueryResult(Of Settei)
            
            '''<summary>
            '''Invokes the GetSettei_ByPDFURLMode operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetSettei_ByPDFURLMode", ReplyAction:="http://tempuri.org/GS_DomainService2/GetSettei_ByPDFURLModeResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetSettei_ByPDFURLModeDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetSettei_ByPDFURLMode(PDFURLMode As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetSettei_ByPDFURLMode operation.
            '''</summary>
            Function EndGetSettei_ByPDFURLMode(ByVal result As IAsyncResult) As QueryResult(Of Settei)
            
            '''<summary>
            '''Invokes the GetShosekiList operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosekiList", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosekiListResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosekiListDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetShosekiList(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosekiList operation.
            '''</summary>
            Function EndGetShosekiList(ByVal result As IAsyncResult) As QueryResult(Of ShosekiList)
            
            '''<summary>
            '''Invokes the GetShosekiList_forH7 operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosekiList_forH7", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosekiList_forH7Response"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosekiList_forH7DomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetShosekiList_forH7(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosekiList_forH7 operation.
            '''</summary>
            Function EndGetShosekiList_forH7(ByVal result As IAsyncResult) As QueryResult(Of ShosekiList)
            
            '''<summary>
            '''Invokes the GetShosekiListBykoyukey operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosekiListBykoyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosekiListBykoyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosekiListBykoyukeyResponse")>  _
            Function BeginGetShosekiListBykoyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosekiListBykoyukey operation.
            '''</summary>
            Function EndGetShosekiListBykoyukey(ByVal result As IAsyncResult) As QueryResult(Of ShosekiList)
            
            '''<summary>
            '''Invokes the GetShosiKubun operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosiKubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosiKubunResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosiKubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetShosiKubun(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosiKubun operation.
            '''</summary>
            Function EndGetShosiKubun(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetShosiKubun_Shosekikubun operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosiKubun_ShosekikubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosiKubun_Shosekikubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosiKubun_ShosekikubunResponse")>  _
            Function BeginGetShosiKubun_Shosekikubun(shosekikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosiKubun_Shosekikubun operation.
            '''</summary>
            Function EndGetShosiKubun_Shosekikubun(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetShosiKubun_WithAll operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetShosiKubun_WithAllDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetShosiKubun_WithAll", ReplyAction:="http://tempuri.org/GS_DomainService2/GetShosiKubun_WithAllResponse")>  _
            Function BeginGetShosiKubun_WithAll(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetShosiKubun_WithAll operation.
            '''</summary>
            Function EndGetShosiKubun_WithAll(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetT_Account operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_AccountDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_AccountResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account operation.
            '''</summary>
            Function EndGetT_Account(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_account_password operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_account_passwordResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_passwordDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_account_password(account As String, password As String, Openmode As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_account_password operation.
            '''</summary>
            Function EndGetT_Account_account_password(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_account_password_SyosekiID operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_SyosekiID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_SyosekiIDResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_SyosekiIDDomainSer" & _ 
                "viceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_account_password_SyosekiID(account As String, password As String, syosekiID As String, Openmode As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_account_password_SyosekiID operation.
            '''</summary>
            Function EndGetT_Account_account_password_SyosekiID(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_account_password_Syosekikubun operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_Syosekikubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_SyosekikubunResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_account_password_SyosekikubunDomain" & _ 
                "ServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_account_password_Syosekikubun(account As String, password As String, syosekikubun As String, Openmode As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_account_password_Syosekikubun operation.
            '''</summary>
            Function EndGetT_Account_account_password_Syosekikubun(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_accout_Exist operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_accout_ExistDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_accout_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_accout_ExistResponse")>  _
            Function BeginGetT_Account_accout_Exist(accountID As String, account As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_accout_Exist operation.
            '''</summary>
            Function EndGetT_Account_accout_Exist(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_Exist operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_ExistDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_ExistResponse")>  _
            Function BeginGetT_Account_Exist(accountID As String, account As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_Exist operation.
            '''</summary>
            Function EndGetT_Account_Exist(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the GetT_Account_First operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_FirstDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_First", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_FirstResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_First(accountID As String, cyumonNinsyokey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_First operation.
            '''</summary>
            Function EndGetT_Account_First(ByVal result As IAsyncResult) As QueryResult(Of ReturnMessage)
            
            '''<summary>
            '''Invokes the GetT_Account_Quaviro operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_QuaviroDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Quaviro", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_QuaviroResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_Quaviro(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_Quaviro operation.
            '''</summary>
            Function EndGetT_Account_Quaviro(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_License operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_LicenseResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_LicenseDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_License(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_License operation.
            '''</summary>
            Function EndGetT_Account_License(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the GetT_Account_License_koyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukeyResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_License_koyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_License_koyukey operation.
            '''</summary>
            Function EndGetT_Account_License_koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the GetT_Account_License_koyukey_AutoInsert operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukey_AutoInsertDomainSe" & _ 
                "rviceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukey_AutoInsert", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_License_koyukey_AutoInsertResponse")>  _
            Function BeginGetT_Account_License_koyukey_AutoInsert(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_License_koyukey_AutoInsert operation.
            '''</summary>
            Function EndGetT_Account_License_koyukey_AutoInsert(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the GetT_Account_License_Where operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_Where", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_License_WhereResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_License_WhereDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_License_Where(userAccount As String, userID As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_License_Where operation.
            '''</summary>
            Function EndGetT_Account_License_Where(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the GetT_Account_mail_Exist operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_ExistResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_ExistDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_mail_Exist(accountID As String, account As String, email As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_mail_Exist operation.
            '''</summary>
            Function EndGetT_Account_mail_Exist(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_mail_ShisekiID_Exist operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_ShisekiID_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_ShisekiID_ExistResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_mail_ShisekiID_ExistDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_mail_ShisekiID_Exist(account As String, email As String, ShosekiID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_mail_ShisekiID_Exist operation.
            '''</summary>
            Function EndGetT_Account_mail_ShisekiID_Exist(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_Where_accountID operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_accountID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_accountIDResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_accountIDDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Account_Where_accountID(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_Where_accountID operation.
            '''</summary>
            Function EndGetT_Account_Where_accountID(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_Where_company_kengenkubun operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_company_kengenkubunDomain" & _ 
                "ServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_company_kengenkubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_company_kengenkubunResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Account_Where_company_kengenkubun(accountID As String, company As String, tel As String, Shosikubun As String, year As String, month As String, mailMemo As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_Where_company_kengenkubun operation.
            '''</summary>
            Function EndGetT_Account_Where_company_kengenkubun(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_Account_Where_Like_company operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_Like_companyDomainServiceFau" & _ 
                "lt", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_Like_company", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Account_Where_Like_companyResponse")>  _
            Function BeginGetT_Account_Where_Like_company(accountID As String, company As String, Tel As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Account_Where_Like_company operation.
            '''</summary>
            Function EndGetT_Account_Where_Like_company(ByVal result As IAsyncResult) As QueryResult(Of T_Account)
            
            '''<summary>
            '''Invokes the GetT_contentsmaster operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmaster", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_contentsmasterResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmasterDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_contentsmaster(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_contentsmaster operation.
            '''</summary>
            Function EndGetT_contentsmaster(ByVal result As IAsyncResult) As QueryResult(Of T_contentsmaster)
            
            '''<summary>
            '''Invokes the GetT_contentsmaster_Oshirase operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmaster_OshiraseDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmaster_Oshirase", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_contentsmaster_OshiraseResponse")>  _
            Function BeginGetT_contentsmaster_Oshirase(mode As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_contentsmaster_Oshirase operation.
            '''</summary>
            Function EndGetT_contentsmaster_Oshirase(ByVal result As IAsyncResult) As QueryResult(Of T_contentsmaster)
            
            '''<summary>
            '''Invokes the GetT_contentsmasterkey operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmasterkey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_contentsmasterkeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_contentsmasterkeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_contentsmasterkey(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_contentsmasterkey operation.
            '''</summary>
            Function EndGetT_contentsmasterkey(ByVal result As IAsyncResult) As QueryResult(Of T_contentsmasterkey)
            
            '''<summary>
            '''Invokes the GetT_Hanyo operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_HanyoDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Hanyo", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_HanyoResponse")>  _
            Function BeginGetT_Hanyo(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Hanyo operation.
            '''</summary>
            Function EndGetT_Hanyo(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetT_Hanyo_where_Kubun operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Hanyo_where_Kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Hanyo_where_KubunResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Hanyo_where_KubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Hanyo_where_Kubun(kubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Hanyo_where_Kubun operation.
            '''</summary>
            Function EndGetT_Hanyo_where_Kubun(ByVal result As IAsyncResult) As QueryResult(Of T_Hanyo)
            
            '''<summary>
            '''Invokes the GetT_Kengen operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_KengenDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Kengen", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_KengenResponse")>  _
            Function BeginGetT_Kengen(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Kengen operation.
            '''</summary>
            Function EndGetT_Kengen(ByVal result As IAsyncResult) As QueryResult(Of T_Kengen)
            
            '''<summary>
            '''Invokes the GetT_kengen_DELETE_Taisyou_where_accountID operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_DELETE_Taisyou_where_accountID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_kengen_DELETE_Taisyou_where_accountIDResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_DELETE_Taisyou_where_accountIDDoma" & _ 
                "inServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_kengen_DELETE_Taisyou_where_accountID(accountID As String, company As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_kengen_DELETE_Taisyou_where_accountID operation.
            '''</summary>
            Function EndGetT_kengen_DELETE_Taisyou_where_accountID(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_INSERT_Taisyou)
            
            '''<summary>
            '''Invokes the GetT_kengen_INSERT_Taisyou_where_accountID operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_INSERT_Taisyou_where_accountIDDomai" & _ 
                "nServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_INSERT_Taisyou_where_accountID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_kengen_INSERT_Taisyou_where_accountIDResponse")>  _
            Function BeginGetT_kengen_INSERT_Taisyou_where_accountID(accountID As String, company As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_kengen_INSERT_Taisyou_where_accountID operation.
            '''</summary>
            Function EndGetT_kengen_INSERT_Taisyou_where_accountID(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_INSERT_Taisyou)
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubunResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_kengen_kubun(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun operation.
            '''</summary>
            Function EndGetT_kengen_kubun(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_kubun)
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun_DELETE_Taisyou operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_DELETE_Taisyou", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_DELETE_TaisyouResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_DELETE_TaisyouDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_kengen_kubun_DELETE_Taisyou(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun_DELETE_Taisyou operation.
            '''</summary>
            Function EndGetT_kengen_kubun_DELETE_Taisyou(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_kubun)
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun_INSERT_Taisyou operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_INSERT_TaisyouDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_INSERT_Taisyou", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_kengen_kubun_INSERT_TaisyouResponse")>  _
            Function BeginGetT_kengen_kubun_INSERT_Taisyou(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_kengen_kubun_INSERT_Taisyou operation.
            '''</summary>
            Function EndGetT_kengen_kubun_INSERT_Taisyou(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_kubun_INSERT_Taisyou)
            
            '''<summary>
            '''Invokes the GetT_Kengen_Kubun_Where_AccountID operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Kengen_Kubun_Where_AccountID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Kengen_Kubun_Where_AccountIDResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Kengen_Kubun_Where_AccountIDDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Kengen_Kubun_Where_AccountID(AccountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Kengen_Kubun_Where_AccountID operation.
            '''</summary>
            Function EndGetT_Kengen_Kubun_Where_AccountID(ByVal result As IAsyncResult) As QueryResult(Of T_kengen_kubun)
            
            '''<summary>
            '''Invokes the GetT_Kengen_WHERE_AccountID_kubun operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Kengen_WHERE_AccountID_kubunDomainServic" & _ 
                "eFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Kengen_WHERE_AccountID_kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Kengen_WHERE_AccountID_kubunResponse")>  _
            Function BeginGetT_Kengen_WHERE_AccountID_kubun(AccountID As String, kubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Kengen_WHERE_AccountID_kubun operation.
            '''</summary>
            Function EndGetT_Kengen_WHERE_AccountID_kubun(ByVal result As IAsyncResult) As QueryResult(Of T_Kengen)
            
            '''<summary>
            '''Invokes the GetT_Log operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Log", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_LogResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_LogDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Log(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Log operation.
            '''</summary>
            Function EndGetT_Log(ByVal result As IAsyncResult) As QueryResult(Of T_Log)
            
            '''<summary>
            '''Invokes the GetT_Log_GroupKubun operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Log_GroupKubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Log_GroupKubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Log_GroupKubunResponse")>  _
            Function BeginGetT_Log_GroupKubun(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Log_GroupKubun operation.
            '''</summary>
            Function EndGetT_Log_GroupKubun(ByVal result As IAsyncResult) As QueryResult(Of ReturnMessage)
            
            '''<summary>
            '''Invokes the GetT_Log_whereKubun operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Log_whereKubun", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Log_whereKubunResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Log_whereKubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Log_whereKubun(hidukeS As String, hidukeE As String, kubun01 As String, kubun02 As String, biko As String, yobi01 As String, yobi02 As String, hostName As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Log_whereKubun operation.
            '''</summary>
            Function EndGetT_Log_whereKubun(ByVal result As IAsyncResult) As QueryResult(Of T_Log)
            
            '''<summary>
            '''Invokes the GetT_Riyorireki operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_RiyorirekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Riyorireki", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_RiyorirekiResponse")>  _
            Function BeginGetT_Riyorireki(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Riyorireki operation.
            '''</summary>
            Function EndGetT_Riyorireki(ByVal result As IAsyncResult) As QueryResult(Of T_Riyorireki)
            
            '''<summary>
            '''Invokes the GetT_Shoseki operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_ShosekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Shoseki", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_ShosekiResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_Shoseki(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Shoseki operation.
            '''</summary>
            Function EndGetT_Shoseki(ByVal result As IAsyncResult) As QueryResult(Of T_Shoseki)
            
            '''<summary>
            '''Invokes the GetT_Shoseki_where_ShosekiID operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_Shoseki_where_ShosekiID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_Shoseki_where_ShosekiIDResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_Shoseki_where_ShosekiIDDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_Shoseki_where_ShosekiID(ShosekiID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_Shoseki_where_ShosekiID operation.
            '''</summary>
            Function EndGetT_Shoseki_where_ShosekiID(ByVal result As IAsyncResult) As QueryResult(Of T_Shoseki)
            
            '''<summary>
            '''Invokes the GetT_TrialRequest operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_TrialRequestDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_TrialRequest", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_TrialRequestResponse")>  _
            Function BeginGetT_TrialRequest(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_TrialRequest operation.
            '''</summary>
            Function EndGetT_TrialRequest(ByVal result As IAsyncResult) As QueryResult(Of T_TrialRequest)
            
            '''<summary>
            '''Invokes the GetT_TrialRequest_Where operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_TrialRequest_Where", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_TrialRequest_WhereResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_TrialRequest_WhereDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_TrialRequest_Where(dateS As String, dateE As String, requestShosi As String, company As String, busyo As String, name As String, tel As String, email As String, syanaibiko As String, yobi01 As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_TrialRequest_Where operation.
            '''</summary>
            Function EndGetT_TrialRequest_Where(ByVal result As IAsyncResult) As QueryResult(Of T_TrialRequest)
            
            '''<summary>
            '''Invokes the GetT_User operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_UserDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_UserResponse")>  _
            Function BeginGetT_User(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User operation.
            '''</summary>
            Function EndGetT_User(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_accountID_Koyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_accountID_Koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_accountID_KoyukeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_accountID_KoyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_User_accountID_Koyukey(accountID As String, koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_accountID_Koyukey operation.
            '''</summary>
            Function EndGetT_User_accountID_Koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_Exist operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_ExistResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_ExistDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_User_Exist(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Exist operation.
            '''</summary>
            Function EndGetT_User_Exist(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the GetT_User_Exist_accountID_koyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Exist_accountID_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_Exist_accountID_koyukeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_Exist_accountID_koyukeyDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_User_Exist_accountID_koyukey(accountID As String, koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Exist_accountID_koyukey operation.
            '''</summary>
            Function EndGetT_User_Exist_accountID_koyukey(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the GetT_User_Quaviro_ByKoyukey operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_Quaviro_ByKoyukeyDomainServiceFaul" & _ 
                "t", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Quaviro_ByKoyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_Quaviro_ByKoyukeyResponse"),  _
             WebGetAttribute()>  _
            Function BeginGetT_User_Quaviro_ByKoyukey(KoyuKey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Quaviro_ByKoyukey operation.
            '''</summary>
            Function EndGetT_User_Quaviro_ByKoyukey(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_Koyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_KoyukeyResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_KoyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_User_Koyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Koyukey operation.
            '''</summary>
            Function EndGetT_User_Koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_mail_Exist operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_mail_Exist", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_mail_ExistResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_mail_ExistDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginGetT_User_mail_Exist(accountID As String, userID As String, name As String, email As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_mail_Exist operation.
            '''</summary>
            Function EndGetT_User_mail_Exist(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_TourokuCount operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_TourokuCountDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_TourokuCount", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_TourokuCountResponse")>  _
            Function BeginGetT_User_TourokuCount(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_TourokuCount operation.
            '''</summary>
            Function EndGetT_User_TourokuCount(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the GetT_User_Where_AccountID operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_Where_AccountIDDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Where_AccountID", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_Where_AccountIDResponse")>  _
            Function BeginGetT_User_Where_AccountID(accountID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Where_AccountID operation.
            '''</summary>
            Function EndGetT_User_Where_AccountID(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the GetT_User_Where_koyukey operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/GetT_User_Where_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/GetT_User_Where_koyukeyResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/GetT_User_Where_koyukeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginGetT_User_Where_koyukey(koyukey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the GetT_User_Where_koyukey operation.
            '''</summary>
            Function EndGetT_User_Where_koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_User)
            
            '''<summary>
            '''Invokes the Insert_T_Account_Licence operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Insert_T_Account_LicenceDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Insert_T_Account_Licence", ReplyAction:="http://tempuri.org/GS_DomainService2/Insert_T_Account_LicenceResponse")>  _
            Function BeginInsert_T_Account_Licence(accountID As String, userID As String, shosikubun As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Insert_T_Account_Licence operation.
            '''</summary>
            Function EndInsert_T_Account_Licence(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the INSERT_T_kengen_INSERT_Taisyou_where_accountID operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_INSERT_Taisyou_where_accountID" & _ 
                "DomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_INSERT_Taisyou_where_accountID", ReplyAction:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_INSERT_Taisyou_where_accountIDResponse")>  _
            Function BeginINSERT_T_kengen_INSERT_Taisyou_where_accountID(accountID As String, company As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the INSERT_T_kengen_INSERT_Taisyou_where_accountID operation.
            '''</summary>
            Function EndINSERT_T_kengen_INSERT_Taisyou_where_accountID(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the INSERT_T_kengen_kubun_INSERT_Taisyou operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_kubun_INSERT_TaisyouDomainServi" & _ 
                "ceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_kubun_INSERT_Taisyou", ReplyAction:="http://tempuri.org/GS_DomainService2/INSERT_T_kengen_kubun_INSERT_TaisyouResponse")>  _
            Function BeginINSERT_T_kengen_kubun_INSERT_Taisyou(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the INSERT_T_kengen_kubun_INSERT_Taisyou operation.
            '''</summary>
            Function EndINSERT_T_kengen_kubun_INSERT_Taisyou(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the INSERT_T_Riyorireki operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/INSERT_T_RiyorirekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/INSERT_T_Riyorireki", ReplyAction:="http://tempuri.org/GS_DomainService2/INSERT_T_RiyorirekiResponse")>  _
            Function BeginINSERT_T_Riyorireki(AccountID As String, userID As Integer, ShosekiID As String, Year As Decimal, Month As Decimal, UniqueKey As String, web_or_offline As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the INSERT_T_Riyorireki operation.
            '''</summary>
            Function EndINSERT_T_Riyorireki(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the INSERT_T_User operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/INSERT_T_User", ReplyAction:="http://tempuri.org/GS_DomainService2/INSERT_T_UserResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/INSERT_T_UserDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginINSERT_T_User(accountID As String, userID As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the INSERT_T_User operation.
            '''</summary>
            Function EndINSERT_T_User(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the InsertT_Log_Kubun operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/InsertT_Log_Kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/InsertT_Log_KubunResponse"),  _
             WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/InsertT_Log_KubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginInsertT_Log_Kubun(Kubun01 As String, Kubun02 As String, Biko As String, yobi01 As String, yobi02 As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the InsertT_Log_Kubun operation.
            '''</summary>
            Function EndInsertT_Log_Kubun(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the InsertT_User_Quaviro_PelvoMex operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/InsertT_User_Quaviro_PelvoMexDomainServiceF" & _ 
                "ault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/InsertT_User_Quaviro_PelvoMex", ReplyAction:="http://tempuri.org/GS_DomainService2/InsertT_User_Quaviro_PelvoMexResponse")>  _
            Function BeginInsertT_User_Quaviro_PelvoMex(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, address As String, company As String, tel As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the InsertT_User_Quaviro_PelvoMex operation.
            '''</summary>
            Function EndInsertT_User_Quaviro_PelvoMex(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mailDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail", ReplyAction:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mailResponse")>  _
            Function BeginInsertT_User_name_mail(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail operation.
            '''</summary>
            Function EndInsertT_User_name_mail(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail_PCName_PelvoMex operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PCName_PelvoMexDomainSe" & _ 
                "rviceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PCName_PelvoMex", ReplyAction:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PCName_PelvoMexResponse")>  _
            Function BeginInsertT_User_name_mail_PCName_PelvoMex(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, pcname As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail_PCName_PelvoMex operation.
            '''</summary>
            Function EndInsertT_User_name_mail_PCName_PelvoMex(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail_PelvoMex operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PelvoMexDomainService" & _ 
                "Fault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PelvoMex", ReplyAction:="http://tempuri.org/GS_DomainService2/InsertT_User_name_mail_PelvoMexResponse")>  _
            Function BeginInsertT_User_name_mail_PelvoMex(accountID As String, koyukey As String, busyo As String, name As String, email As String, jyotai As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the InsertT_User_name_mail_PelvoMex operation.
            '''</summary>
            Function EndInsertT_User_name_mail_PelvoMex(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the SendMail operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/SendMailDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/SendMail", ReplyAction:="http://tempuri.org/GS_DomainService2/SendMailResponse"),  _
             WebGetAttribute()>  _
            Function BeginSendMail(Scope As String, lstAccountID() As String, MailTypeNo As String, year As String, month As String, skipPosition As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the SendMail operation.
            '''</summary>
            Function EndSendMail(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the SendMail_forH7 operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/SendMail_forH7", ReplyAction:="http://tempuri.org/GS_DomainService2/SendMail_forH7Response"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/SendMail_forH7DomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute()>  _
            Function BeginSendMail_forH7(Scope As String, lstAccountID() As String, MailTypeNo As String, year As String, month As String, skipPosition As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the SendMail_forH7 operation.
            '''</summary>
            Function EndSendMail_forH7(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the SendMail_forH7_SyosekiID operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/SendMail_forH7_SyosekiIDDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/SendMail_forH7_SyosekiID", ReplyAction:="http://tempuri.org/GS_DomainService2/SendMail_forH7_SyosekiIDResponse")>  _
            Function BeginSendMail_forH7_SyosekiID(Scope As String, lstAccountID() As String, MailTypeNo As String, SyosekiID As String, skipPosition As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the SendMail_forH7_SyosekiID operation.
            '''</summary>
            Function EndSendMail_forH7_SyosekiID(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokeyDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokeyResponse")>  _
            Function BeginUPDATE_cyumonNinsyokey(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey operation.
            '''</summary>
            Function EndUPDATE_cyumonNinsyokey(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_accountID_withMailSend operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_accountID_withMailSendDo" & _ 
                "mainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_accountID_withMailSend", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_accountID_withMailSendResponse")>  _
            Function BeginUPDATE_cyumonNinsyokey_accountID_withMailSend(taisyo_accountID As String, MailSendMode As Boolean, NisyoKeyYukoKikan As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_accountID_withMailSend operation.
            '''</summary>
            Function EndUPDATE_cyumonNinsyokey_accountID_withMailSend(ByVal result As IAsyncResult) As String
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_NoMailSend operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_NoMailSendDomainServic" & _ 
                "eFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_NoMailSend", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_NoMailSendResponse")>  _
            Function BeginUPDATE_cyumonNinsyokey_NoMailSend(NisyoKeyYukoKikan As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_NoMailSend operation.
            '''</summary>
            Function EndUPDATE_cyumonNinsyokey_NoMailSend(ByVal result As IAsyncResult) As String
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_withMailSend operation.
            '''</summary>
            <OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_withMailSend", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_withMailSendResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_cyumonNinsyokey_withMailSendDomainServi" & _ 
                "ceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginUPDATE_cyumonNinsyokey_withMailSend(MailSendMode As Boolean, NisyoKeyYukoKikan As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_cyumonNinsyokey_withMailSend operation.
            '''</summary>
            Function EndUPDATE_cyumonNinsyokey_withMailSend(ByVal result As IAsyncResult) As String
            
            '''<summary>
            '''Invokes the Update_T_Account_License operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_LicenseDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_License", ReplyAction:="http://tempuri.org/GS_DomainService2/Update_T_Account_LicenseResponse")>  _
            Function BeginUpdate_T_Account_License(accountID As String, userID As String, shosikubunID As String, web As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Update_T_Account_License operation.
            '''</summary>
            Function EndUpdate_T_Account_License(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the Update_T_Account_License_List operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_ListDomainServiceFaul" & _ 
                "t", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_List", ReplyAction:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_ListResponse")>  _
            Function BeginUpdate_T_Account_License_List(accountID As String, userID As String, dic As System.Collections.Generic.Dictionary(Of String, Boolean), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Update_T_Account_License_List operation.
            '''</summary>
            Function EndUpdate_T_Account_License_List(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the Update_T_Account_License_List_koyukey operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_List_koyukeyDomainSer" & _ 
                "viceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_List_koyukey", ReplyAction:="http://tempuri.org/GS_DomainService2/Update_T_Account_License_List_koyukeyResponse"),  _
             WebGetAttribute()>  _
            Function BeginUpdate_T_Account_License_List_koyukey(koyukey As String, dic As System.Collections.Generic.Dictionary(Of String, Boolean), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the Update_T_Account_License_List_koyukey operation.
            '''</summary>
            Function EndUpdate_T_Account_License_List_koyukey(ByVal result As IAsyncResult) As QueryResult(Of T_Account_License)
            
            '''<summary>
            '''Invokes the UPDATE_T_kengen_kubun operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_T_kengen_kubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_T_kengen_kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_T_kengen_kubunResponse")>  _
            Function BeginUPDATE_T_kengen_kubun(accountID As String, dic As System.Collections.Generic.Dictionary(Of String, String), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_T_kengen_kubun operation.
            '''</summary>
            Function EndUPDATE_T_kengen_kubun(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the UPDATE_T_Riyorireki operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UPDATE_T_RiyorirekiDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UPDATE_T_Riyorireki", ReplyAction:="http://tempuri.org/GS_DomainService2/UPDATE_T_RiyorirekiResponse"),  _
             WebGetAttribute()>  _
            Function BeginUPDATE_T_Riyorireki(AccountID As String, userID As Integer, ShosekiID As String, Year As Decimal, Month As Decimal, UniqueKey As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UPDATE_T_Riyorireki operation.
            '''</summary>
            Function EndUPDATE_T_Riyorireki(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the UpdateT_Account_YukoLicense operation.
            '''</summary>
            <WebGetAttribute(),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UpdateT_Account_YukoLicense", ReplyAction:="http://tempuri.org/GS_DomainService2/UpdateT_Account_YukoLicenseResponse"),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UpdateT_Account_YukoLicenseDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices")>  _
            Function BeginUpdateT_Account_YukoLicense(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UpdateT_Account_YukoLicense operation.
            '''</summary>
            Function EndUpdateT_Account_YukoLicense(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Invokes the UpdateT_Hanyo_Where_kubun operation.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UpdateT_Hanyo_Where_kubunDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UpdateT_Hanyo_Where_kubun", ReplyAction:="http://tempuri.org/GS_DomainService2/UpdateT_Hanyo_Where_kubunResponse")>  _
            Function BeginUpdateT_Hanyo_Where_kubun(kubun As String, value As Integer, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UpdateT_Hanyo_Where_kubun operation.
            '''</summary>
            Function EndUpdateT_Hanyo_Where_kubun(ByVal result As IAsyncResult) As Boolean
            
            '''<summary>
            '''Invokes the UpdateT_User_ComputerName operation.
            '''</summary>
            <WebGetAttribute(),  _
             FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/UpdateT_User_ComputerNameDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/UpdateT_User_ComputerName", ReplyAction:="http://tempuri.org/GS_DomainService2/UpdateT_User_ComputerNameResponse")>  _
            Function BeginUpdateT_User_ComputerName(accountID As String, userID As Integer, computername As String, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Invokes the UpdateT_User_ComputerName operation.
            '''</summary>
            Function EndUpdateT_User_ComputerName(ByVal result As IAsyncResult) As QueryResult(Of Numeric)
            
            '''<summary>
            '''Begins the operation to submit pending changes.
            '''</summary>
            <FaultContractAttribute(GetType(DomainServiceFault), Action:="http://tempuri.org/GS_DomainService2/SubmitChangesDomainServiceFault", Name:="DomainServiceFault", [Namespace]:="DomainServices"),  _
             OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GS_DomainService2/SubmitChanges", ReplyAction:="http://tempuri.org/GS_DomainService2/SubmitChangesResponse")>  _
            Function BeginSubmitChanges(ByVal changeSet As System.Collections.Generic.IEnumerable(Of ChangeSetEntry), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
            
            '''<summary>
            '''Completes the operation to submit pending changes.
            '''</summary>
            Function EndSubmitChanges(ByVal result As IAsyncResult) As IEnumerable(Of ChangeSetEntry)
        End Interface
        
        '''<summary>
        '''Holds the entity container instance to use for the H7_PelvoMex_Web_GS_DomainService2 domain service.
        '''</summary>
        Friend NotInheritable Class GS_DomainService2EntityContainer
            Inherits EntityContainer
            
            ''' <summary>
            ''' Creates exactly one set for each of the twenty-two entity types this context
            ''' exposes. GetEntitySet for a type not created here would fail at runtime, so a new
            ''' entity property needs a matching line here.
            ''' </summary>
            Public Sub New()
                ' EntitySetOperations.None makes the Numeric set read-only: loads can fill it, but
                ' Add, Remove or edits through it raise an error.
                Me.CreateEntitySet(Of Numeric)(EntitySetOperations.None)
                ' OfflineSettei is read-only.
                Me.CreateEntitySet(Of OfflineSettei)(EntitySetOperations.None)
                ' ReturnMessage is read-only.
                Me.CreateEntitySet(Of ReturnMessage)(EntitySetOperations.None)
                ' RiyouJyoukyou is read-only.
                Me.CreateEntitySet(Of RiyouJyoukyou)(EntitySetOperations.None)
                ' RiyouJyoukyouCount is read-only.
                Me.CreateEntitySet(Of RiyouJyoukyouCount)(EntitySetOperations.None)
                ' Settei is read-only.
                Me.CreateEntitySet(Of Settei)(EntitySetOperations.None)
                ' ShosekiList is read-only. These seven read-only sets come first, and the order
                ' of creation has no effect on lookup by type.
                Me.CreateEntitySet(Of ShosekiList)(EntitySetOperations.None)
                ' The Or combines three flags, so T_Account entities can be added, edited and
                ' removed on the client and the changes go out through BeginSubmitChanges.
                Me.CreateEntitySet(Of T_Account)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_Account_License is fully editable, so entities refreshed by the Update_
                ' licence queries can also be changed locally.
                Me.CreateEntitySet(Of T_Account_License)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_contentsmaster is editable.
                Me.CreateEntitySet(Of T_contentsmaster)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_contentsmasterkey is editable.
                Me.CreateEntitySet(Of T_contentsmasterkey)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_Hanyo is editable.
                Me.CreateEntitySet(Of T_Hanyo)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_Kengen is editable.
                Me.CreateEntitySet(Of T_Kengen)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' A read-only set between editable ones. Rows from the two Taisyou-where-accountID
                ' Get queries cannot be changed here.
                Me.CreateEntitySet(Of T_kengen_INSERT_Taisyou)(EntitySetOperations.None)
                ' T_kengen_kubun is editable, although the DELETE- and INSERT-named changes for it
                ' go through Numeric queries instead.
                Me.CreateEntitySet(Of T_kengen_kubun)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_kengen_kubun_INSERT_Taisyou is read-only.
                Me.CreateEntitySet(Of T_kengen_kubun_INSERT_Taisyou)(EntitySetOperations.None)
                ' T_Kengen_Rireki is read-only, the last of the ten sets created with None.
                Me.CreateEntitySet(Of T_Kengen_Rireki)(EntitySetOperations.None)
                ' T_Log is editable.
                Me.CreateEntitySet(Of T_Log)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_Riyorireki is editable, alongside the INSERT_ and UPDATE_T_Riyorireki queries,
                ' which change server rows directly.
                Me.CreateEntitySet(Of T_Riyorireki)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_Shoseki is editable.
                Me.CreateEntitySet(Of T_Shoseki)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_TrialRequest is editable.
                Me.CreateEntitySet(Of T_TrialRequest)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
                ' T_User is the twelfth and last editable set. Together with the ten read-only
                ' ones, that accounts for all twenty-two entity properties.
                Me.CreateEntitySet(Of T_User)((EntitySetOperations.Add _
                            Or EntitySetOperations.Edit _
                            Or EntitySetOperations.Remove))
            End Sub
        End Class
    End Class
End Namespace

' Stand-in for the WCF RIA Services client library (System.ServiceModel.DomainServices.Client): entities,
' their sets and container, written from the calls that the generated code and the application make.
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.Serialization

Namespace System.ComponentModel.DataAnnotations
    ''' <summary>Marks a member whose original value goes back to the server with a change.</summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field Or AttributeTargets.Class)>
    Public NotInheritable Class RoundtripOriginalAttribute
        Inherits Attribute
    End Class
End Namespace

Namespace System.ServiceModel.DomainServices.Client

    ''' <summary>
    ''' A client entity. Its setters validate the new value against the property's DataAnnotations
    ''' attributes (an invalid value throws ValidationException and is not stored) and raise the change
    ''' events. Values that arrive from the server are taken without validation.
    ''' </summary>
    <DataContract>
    Public MustInherit Class Entity
        Implements INotifyPropertyChanged

        Private _deserializing As Boolean

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>The entity's key; Nothing for a type without one.</summary>
        Public Overridable Function GetIdentity() As Object
            Return Nothing
        End Function

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        ''' <summary>Nothing is tracked before a change, since no changes are submitted.</summary>
        Protected Sub RaiseDataMemberChanging(ByVal propertyName As String)
        End Sub

        Protected Sub RaiseDataMemberChanged(ByVal propertyName As String)
            RaisePropertyChanged(propertyName)
        End Sub

        Protected Sub ValidateProperty(ByVal propertyName As String, ByVal value As Object)
            If _deserializing Then Return
            Validator.ValidateProperty(value, New ValidationContext(Me, Nothing, Nothing) With {.MemberName = propertyName})
        End Sub

        <OnDeserializing>
        Private Sub OnDeserializingEntity(ByVal context As StreamingContext)
            _deserializing = True
        End Sub

        <OnDeserialized>
        Private Sub OnDeserializedEntity(ByVal context As StreamingContext)
            _deserializing = False
        End Sub
    End Class

    ''' <summary>A key made of several values; equal when all its values are equal.</summary>
    Public NotInheritable Class EntityKey
        Private ReadOnly _values As Object()

        Private Sub New(ByVal values As Object())
            _values = values
        End Sub

        Public Shared Function Create(ByVal ParamArray keyValues As Object()) As EntityKey
            Return New EntityKey(keyValues)
        End Function

        Public Shared Function Create(Of T1, T2)(ByVal v1 As T1, ByVal v2 As T2) As EntityKey
            Return New EntityKey({v1, v2})
        End Function

        Public Shared Function Create(Of T1, T2, T3)(ByVal v1 As T1, ByVal v2 As T2, ByVal v3 As T3) As EntityKey
            Return New EntityKey({v1, v2, v3})
        End Function

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim other As EntityKey = TryCast(obj, EntityKey)
            Return other IsNot Nothing AndAlso _values.SequenceEqual(other._values)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return _values.Aggregate(17, Function(h, v) h * 31 + If(v Is Nothing, 0, v.GetHashCode()))
        End Function
    End Class

    <Flags>
    Public Enum EntitySetOperations
        None = 0
        Add = 1
        Edit = 2
        Remove = 4
        All = 7
    End Enum

    ''' <summary>The entities of one type that a context holds; one instance per identity.</summary>
    Public MustInherit Class EntitySet
        Implements Collections.IEnumerable

        Protected ReadOnly Items As New List(Of Entity)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>Takes a loaded entity; an entity of the same identity already held is kept, as with LoadBehavior.KeepCurrent.</summary>
        Friend Function Attach(ByVal entity As Entity) As Entity
            Dim key As Object = entity.GetIdentity()
            If key IsNot Nothing Then
                Dim held As Entity = Items.FirstOrDefault(Function(e) key.Equals(e.GetIdentity()))
                If held IsNot Nothing Then Return held
            End If
            Items.Add(entity)
            Return entity
        End Function

        Private Function GetEnumeratorUntyped() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public NotInheritable Class EntitySet(Of TEntity As Entity)
        Inherits EntitySet
        Implements IEnumerable(Of TEntity)

        Public Function GetEnumerator() As IEnumerator(Of TEntity) Implements IEnumerable(Of TEntity).GetEnumerator
            Return Items.Cast(Of TEntity)().GetEnumerator()
        End Function
    End Class

    ''' <summary>Holds a context's entity sets, one per type that its container creates.</summary>
    Public Class EntityContainer
        Private ReadOnly _sets As New Dictionary(Of Type, EntitySet)

        Protected Sub CreateEntitySet(Of TEntity As Entity)(ByVal supportedOperations As EntitySetOperations)
            _sets.Add(GetType(TEntity), New EntitySet(Of TEntity))
        End Sub

        Public Function GetEntitySet(Of TEntity As Entity)() As EntitySet(Of TEntity)
            Return DirectCast(GetEntitySet(GetType(TEntity)), EntitySet(Of TEntity))
        End Function

        Friend Function GetEntitySet(ByVal entityType As Type) As EntitySet
            Dim entitySet As EntitySet = Nothing
            If Not _sets.TryGetValue(entityType, entitySet) Then Throw New InvalidOperationException("This EntityContainer does not contain an EntitySet of type " & entityType.Name & ".")
            Return entitySet
        End Function
    End Class

    ''' <summary>What a query operation of the service contract answers.</summary>
    Public NotInheritable Class QueryResult(Of T)
    End Class

    ''' <summary>The fault that the service contract declares.</summary>
    Public NotInheritable Class DomainServiceFault
    End Class

    ''' <summary>One change of a submission, as the service contract declares it.</summary>
    Public NotInheritable Class ChangeSetEntry
    End Class

    Public Class DomainOperationException
        Inherits Exception
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class
End Namespace

' Stand-in for the early data-access framework's relationships: reads an entity's related
' entities through the context that read it. A role names the entity set, and so the table,
' at its end; the dependent table holds the principal's key under the same column name.

Namespace System.Data.Objects

    Public Interface IRelatedEnd
    End Interface

    Public Class Navigation

        Private ReadOnly _relationshipName As String
        Friend ReadOnly FromRole As String
        Friend ReadOnly ToRole As String
        Private ReadOnly _getRelatedRef As Func(Of IEntity, IRelatedEnd)
        Private ReadOnly _getRelatedCollection As Func(Of IEntity, IRelatedEnd)

        Public Sub New(ByVal relationshipName As String, ByVal fromRole As String, ByVal toRole As String,
                       ByVal getRelatedRef As Func(Of IEntity, IRelatedEnd), ByVal getRelatedCollection As Func(Of IEntity, IRelatedEnd))
            _relationshipName = relationshipName
            Me.FromRole = fromRole
            Me.ToRole = toRole
            _getRelatedRef = getRelatedRef
            _getRelatedCollection = getRelatedCollection
        End Sub

        ' The same relationship seen from its other end.
        Public ReadOnly Property Reverse As Navigation
            Get
                Return New Navigation(_relationshipName, ToRole, FromRole, _getRelatedCollection, _getRelatedRef)
            End Get
        End Property

    End Class

    Public Class RelationshipManager

        Private ReadOnly _owner As Entity

        Friend Sub New(ByVal owner As Entity)
            _owner = owner
        End Sub

        Public Function GetRelatedRef(Of T As {Entity, New})(ByVal navigation As Navigation) As EntityRef(Of T)
            Return New EntityRef(Of T)(Related(Of T)(navigation, "{1} = (SELECT {1} FROM {2} WHERE {3} = @key)"))
        End Function

        Public Function GetRelatedCollection(Of T As {Entity, New})(ByVal navigation As Navigation) As EntityCollection(Of T)
            Return New EntityCollection(Of T)(Related(Of T)(navigation, "{3} = @key"))
        End Function

        ' {0} the ToRole, {1} T's key, {2} the FromRole, {3} the owner's key.
        Private Function Related(Of T As {Entity, New})(ByVal navigation As Navigation, ByVal condition As String) As IEnumerable(Of T)
            If _owner.Context Is Nothing Then Return Enumerable.Empty(Of T)()
            Dim ownerKey = DataObject.KeyOf(_owner.GetType())
            Dim sql = String.Format("SELECT * FROM {0} WHERE " & condition, navigation.ToRole, DataObject.KeyOf(GetType(T)).Name, navigation.FromRole, ownerKey.Name)
            Return New Query(Of T)(_owner.Context, sql, {New QueryParameter("@key", ownerKey.GetValue(_owner))})
        End Function

    End Class

    Public Class EntityRef(Of T As Entity)
        Implements IRelatedEnd

        Private ReadOnly _related As IEnumerable(Of T)

        Friend Sub New(ByVal related As IEnumerable(Of T))
            _related = related
        End Sub

        ''' <summary>
        ''' Each read runs the query again and gives a fresh instance or Nothing, whereas the
        ''' framework's reference returns the one entity it holds.
        ''' </summary>
        Public ReadOnly Property Value As T
            Get
                Return _related.FirstOrDefault()
            End Get
        End Property

    End Class

    ''' <summary>
    ''' This collection is read-only and queried again on each enumeration. Unlike the framework's
    ''' EntityCollection, it has no Add, Remove or Load.
    ''' </summary>
    Public Class EntityCollection(Of T As Entity)
        Implements IRelatedEnd, IEnumerable(Of T)

        Private ReadOnly _related As IEnumerable(Of T)

        Friend Sub New(ByVal related As IEnumerable(Of T))
            _related = related
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _related.GetEnumerator()
        End Function

        Private Function GetUntypedEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

    End Class

End Namespace

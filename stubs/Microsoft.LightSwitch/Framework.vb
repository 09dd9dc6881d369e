' Stand-in for the LightSwitch runtime, which no registry serves: data services, entity sets,
' collections and the entity base class, all held in memory.
Imports System.ComponentModel.DataAnnotations
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

Namespace Microsoft.LightSwitch.Framework

    ''' <summary>
    ''' The base of a data service: the entity sets of one data workspace.
    ''' </summary>
    Public MustInherit Class DataService
        Friend ReadOnly EntityLists As New List(Of IEnumerable)

        Protected Sub New(dataWorkspace As Object)
            Details = New DataServiceDetails(Me, dataWorkspace)
        End Sub

        Public ReadOnly Property Details As DataServiceDetails

        ''' <summary>
        ''' Validates every entity of the service's sets and refuses the save when one has errors
        ''' that its AllowSaveWithErrors hook does not allow.
        ''' </summary>
        Public Sub SaveChanges()
            Dim errors = EntityLists.SelectMany(Function(list) list.Cast(Of IEntityObject)()).SelectMany(Function(e) e.ErrorsBlockingSave()).ToList()
            If errors.Count > 0 Then Throw New ValidationException(errors)
        End Sub
    End Class

    ''' <summary>
    ''' What a data service and each of its entity sets tell about where they belong.
    ''' </summary>
    Public NotInheritable Class DataServiceDetails
        Friend Sub New(dataService As DataService, dataWorkspace As Object)
            Me.DataService = dataService
            Me.DataWorkspace = dataWorkspace
        End Sub

        Public ReadOnly Property DataService As DataService
        Public ReadOnly Property DataWorkspace As Object
    End Class

    ''' <summary>
    ''' The entities of one type in one data service.
    ''' </summary>
    Public Class EntitySet(Of TEntity As Class)
        Friend Shared CreateNew As Func(Of EntitySet(Of TEntity), TEntity)
        Friend ReadOnly Entities As New List(Of TEntity)

        Public Sub New(dataService As DataService)
            Details = dataService.Details
            dataService.EntityLists.Add(Entities)
        End Sub

        Public ReadOnly Property Details As DataServiceDetails

        ''' <summary>
        ''' Creates an entity in this set through the entity's CreateNew hook, which its details
        ''' class registers when that class is first set up.
        ''' </summary>
        Public Function AddNew() As TEntity
            RuntimeHelpers.RunClassConstructor(GetType(TEntity).BaseType.GenericTypeArguments(1).TypeHandle)
            Return CreateNew(Me)
        End Function
    End Class

    ''' <summary>
    ''' A live view of related entities: it is read again each time it is enumerated.
    ''' </summary>
    Public Class EntityCollection(Of T)
        Implements IEnumerable(Of T)

        Private ReadOnly _read As Func(Of IEnumerable(Of T))

        Friend Sub New(read As Func(Of IEnumerable(Of T)))
            _read = read
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _read().GetEnumerator()
        End Function

        Private Function GetUntypedEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Friend NotInheritable Class DataServiceQueryable(Of T)
        Implements IDataServiceQueryable(Of T)

        Private ReadOnly _query As IQueryable(Of T)

        Friend Sub New(source As IEnumerable(Of T))
            _query = source.AsQueryable()
        End Sub

        Public ReadOnly Property ElementType As Type Implements IQueryable.ElementType
            Get
                Return _query.ElementType
            End Get
        End Property

        Public ReadOnly Property Expression As Expression Implements IQueryable.Expression
            Get
                Return _query.Expression
            End Get
        End Property

        Public ReadOnly Property Provider As IQueryProvider Implements IQueryable.Provider
            Get
                Return _query.Provider
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _query.GetEnumerator()
        End Function

        Private Function GetUntypedEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Framework.Base

    ''' <summary>
    ''' What the runtime asks of any entity, whatever its type.
    ''' </summary>
    Friend Interface IEntityObject
        ReadOnly Property Implementation As IEntityImplementation
        Function ErrorsBlockingSave() As IEnumerable(Of ValidationResult)
    End Interface

    Public MustInherit Class EntityObject(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails))
        Implements IEntityObject

        Friend ReadOnly OwnerSet As EntitySet(Of TEntity)
        Private _details As TDetails

        Protected Sub New(entitySet As EntitySet(Of TEntity))
            OwnerSet = entitySet
            If entitySet IsNot Nothing Then entitySet.Entities.Add(DirectCast(CObj(Me), TEntity))
        End Sub

        Public Property Details As TDetails
            Get
                Return _details
            End Get
            Friend Set(value As TDetails)
                _details = value
            End Set
        End Property

        ''' <summary>
        ''' The entity's summary: the value of its first String storage property.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim summary = EntityDetails(Of TEntity, TDetails).PropertyEntries.OfType(Of EntityStorageProperty(Of TEntity, TDetails, String).Entry)().First()
            Return EntityDetails(Of TEntity, TDetails).GetValue(DirectCast(CObj(Me), TEntity), summary)
        End Function

        Private ReadOnly Property Implementation As IEntityImplementation Implements IEntityObject.Implementation
            Get
                Return _details.Implementation
            End Get
        End Property

        Private Function ErrorsBlockingSave() As IEnumerable(Of ValidationResult) Implements IEntityObject.ErrorsBlockingSave
            If EntityDetails(Of TEntity, TDetails).EntityEntry.AllowSaveWithErrors(DirectCast(CObj(Me), TEntity)) Then Return Enumerable.Empty(Of ValidationResult)()
            Return _details.ValidationResults
        End Function
    End Class

End Namespace

' Stand-in for the LightSwitch runtime, which no registry serves: an entity's details, its
' property entries and the property objects that read and write through their hooks.
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.CompilerServices
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

Namespace Microsoft.LightSwitch.Details.Framework.Base

    Public Delegate Sub DetailsCallback(Of TDetails, TData)(details As TDetails, ByRef data As TData, state As Object)

    Public Delegate Sub DetailsStub(Of TDetails, TData)(callback As DetailsCallback(Of TDetails, TData), details As TDetails, state As Object)

    ''' <summary>
    ''' Maps each implementation object back to the entity that it holds the values of.
    ''' </summary>
    Friend Module EntityImplementations
        Friend ReadOnly Entities As New ConditionalWeakTable(Of IEntityImplementation, Object)

        Friend Function EntityOf(Of T)(implementation As IEntityImplementation) As T
            Dim entity As Object = Nothing
            If implementation IsNot Nothing Then Entities.TryGetValue(implementation, entity)
            Return DirectCast(entity, T)
        End Function
    End Module

    Public MustInherit Class EntityDetails(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails))
        Friend Shared EntityEntry As Entry
        Friend Shared ReadOnly PropertyEntries As New List(Of EntityPropertyEntry(Of TEntity, TDetails))
        Friend Entity As TEntity

        Friend MustOverride ReadOnly Property Implementation As IEntityImplementation

        ''' <summary>
        ''' Makes the entity's details, with a fresh implementation object, then runs its Created hook.
        ''' </summary>
        Public Shared Sub Initialize(entity As TEntity)
            Dim details = Activator.CreateInstance(Of TDetails)()
            details.Entity = entity
            DirectCast(CObj(entity), EntityObject(Of TEntity, TDetails)).Details = details
            Entities.Add(details.Implementation, entity)
            EntityEntry.Created(entity)
        End Sub

        Private Shared Function DetailsOf(entity As TEntity) As TDetails
            Return DirectCast(CObj(entity), EntityObject(Of TEntity, TDetails)).Details
        End Function

        Public Shared Function GetValue(Of T)(entity As TEntity, entry As EntityStorageProperty(Of TEntity, TDetails, T).Entry) As T
            Return entry.GetImplementationValue(DetailsOf(entity))
        End Function

        Public Shared Function GetValue(Of T)(entity As TEntity, entry As EntityComputedProperty(Of TEntity, TDetails, T).Entry) As T
            Return entry.ComputeValue(entity)
        End Function

        Public Shared Function GetValue(Of T)(entity As TEntity, entry As EntityReferenceProperty(Of TEntity, TDetails, T).Entry) As T
            Return entry.GetImplementationValue(DetailsOf(entity))
        End Function

        Public Shared Function GetValue(Of T)(entity As TEntity, entry As EntityCollectionProperty(Of TEntity, TDetails, T).Entry) As EntityCollection(Of T)
            Dim details = DetailsOf(entity)
            Return New EntityCollection(Of T)(Function() entry.GetReferencedEntities(details))
        End Function

        Public Shared Function GetQuery(Of T)(entity As TEntity, entry As EntityCollectionProperty(Of TEntity, TDetails, T).Entry) As IDataServiceQueryable(Of T)
            Return New DataServiceQueryable(Of T)(GetValue(entity, entry))
        End Function

        ''' <summary>
        ''' A date is stored as the date at midnight, as the runtime stores a date property.
        ''' </summary>
        Public Shared Sub SetValue(Of T)(entity As TEntity, entry As EntityStorageProperty(Of TEntity, TDetails, T).Entry, value As T)
            If TypeOf CObj(value) Is Date Then value = DirectCast(CObj(CDate(CObj(value)).Date), T)
            entry.SetImplementationValue(DetailsOf(entity), value)
            entry.OnValueChanged(entity)
        End Sub

        Public Shared Sub SetValue(Of T)(entity As TEntity, entry As EntityReferenceProperty(Of TEntity, TDetails, T).Entry, value As T)
            entry.SetImplementationValue(DetailsOf(entity), value)
            entry.OnValueChanged(entity)
        End Sub

        Public ReadOnly Property EntitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of TEntity)
            Get
                Return DirectCast(CObj(Entity), EntityObject(Of TEntity, TDetails)).OwnerSet
            End Get
        End Property

        Public Function GetReferencedEntities(Of TRef, TRefDetails)(entry As EntityCollectionProperty(Of TEntity, TDetails, TRef).Entry, data As EntityCollectionProperty(Of TEntity, TDetails, TRef).Data) As IEnumerable(Of TRef)
            Return entry.GetEntityCollection(DirectCast(CObj(Me), TDetails)).Cast(Of IEntityImplementation)().Select(Function(i) EntityOf(Of TRef)(i))
        End Function

        Public Function GetImplementationValue(Of TRef, TRefDetails)(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data) As TRef
            Return EntityOf(Of TRef)(entry.GetCoreImplementationValue(DirectCast(CObj(Me), TDetails)))
        End Function

        ''' <summary>
        ''' References are read from the implementation object each time, so nothing is kept that
        ''' would need reloading.
        ''' </summary>
        Public Sub RefreshNavigationProperty(Of TRef)(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data)
        End Sub

        ''' <summary>
        ''' Runs every Validate hook of the entity and lists the errors they report.
        ''' </summary>
        Public ReadOnly Property ValidationResults As IReadOnlyList(Of ValidationResult)
            Get
                Dim results As New EntityValidationResultsBuilder()
                For Each entry In PropertyEntries
                    results.PropertyName = entry.Name
                    entry.Validate?.Invoke(Entity, results)
                Next
                Return results.Results
            End Get
        End Property

        ''' <summary>
        ''' The entity type's own hooks: how one is created, what runs once it is, and whether it
        ''' may be saved with errors.
        ''' </summary>
        Public NotInheritable Class Entry
            Friend ReadOnly Created As Action(Of TEntity)
            Friend ReadOnly AllowSaveWithErrors As Func(Of TEntity, Boolean)

            Public Sub New(createNew As Func(Of Global.Microsoft.LightSwitch.Framework.EntitySet(Of TEntity), TEntity), created As Action(Of TEntity), allowSaveWithErrors As Func(Of TEntity, Boolean))
                Global.Microsoft.LightSwitch.Framework.EntitySet(Of TEntity).CreateNew = createNew
                Me.Created = created
                Me.AllowSaveWithErrors = allowSaveWithErrors
                EntityEntry = Me
            End Sub
        End Class
    End Class

    Public MustInherit Class EntityDetails(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), TImplementation As IEntityImplementation, TPropertySet As {EntityPropertySet(Of TEntity, TDetails), New}, TCommandSet As New, TMethodSet As New)
        Inherits EntityDetails(Of TEntity, TDetails)

        ''' <summary>
        ''' The project's class that implements TImplementation and holds the stored values.
        ''' </summary>
        Private Shared ReadOnly ImplementationType As Type = GetType(TImplementation).Assembly.GetTypes().Single(Function(t) t.IsClass AndAlso Not t.IsAbstract AndAlso GetType(TImplementation).IsAssignableFrom(t))

        Protected Sub New()
            ImplementationEntity = DirectCast(Activator.CreateInstance(ImplementationType), TImplementation)
            Properties = New TPropertySet()
            Properties.Details = DirectCast(CObj(Me), TDetails)
        End Sub

        Public ReadOnly Property ImplementationEntity As TImplementation
        Public ReadOnly Property Properties As TPropertySet
        Public ReadOnly Property Commands As New TCommandSet()
        Public ReadOnly Property Methods As New TMethodSet()

        Friend Overrides ReadOnly Property Implementation As IEntityImplementation
            Get
                Return ImplementationEntity
            End Get
        End Property

        ''' <summary>
        ''' Hands the setter the implementation object of the entity referred to, or Nothing.
        ''' </summary>
        Public Sub SetImplementationValue(Of TRef, TRefDetails)(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data, setValue As Action(Of TImplementation, IEntityImplementation), value As TRef)
            setValue(ImplementationEntity, TryCast(CObj(value), IEntityObject)?.Implementation)
        End Sub
    End Class

    Public MustInherit Class EntityPropertySet(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails))
        Friend Details As TDetails

        ''' <summary>
        ''' The entity's property object for the entry, kept in the property's Data.
        ''' </summary>
        Public Function GetItem(entry As EntityPropertyEntry(Of TEntity, TDetails)) As Object
            Return entry.GetProperty(Details)
        End Function
    End Class

    ''' <summary>
    ''' One property of an entity type: its name and Validate hook, listed with the type's others.
    ''' </summary>
    Public MustInherit Class EntityPropertyEntry(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails))
        Friend ReadOnly Validate As Action(Of TEntity, EntityValidationResultsBuilder)

        Protected Sub New(name As String, validate As Action(Of TEntity, EntityValidationResultsBuilder))
            Me.Name = name
            Me.Validate = validate
            EntityDetails(Of TEntity, TDetails).PropertyEntries.Add(Me)
        End Sub

        Public ReadOnly Property Name As String

        Friend MustOverride Function GetProperty(details As TDetails) As Object
    End Class

    ''' <summary>
    ''' One property of one entity, telling its name and current value.
    ''' </summary>
    Public MustInherit Class EntityProperty(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), TValue)
        Private ReadOnly _read As Func(Of TValue)

        Protected Sub New(name As String, read As Func(Of TValue))
            Me.Name = name
            _read = read
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Value As TValue
            Get
                Return _read()
            End Get
        End Property

        ''' <summary>
        ''' The slot in an entity's details that keeps its property object.
        ''' </summary>
        Public Structure Data
            Friend [Property] As EntityProperty(Of TEntity, TDetails, TValue)
        End Structure

        Public MustInherit Class PropertyEntry
            Inherits EntityPropertyEntry(Of TEntity, TDetails)

            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)

            Protected Sub New(name As String, stub As DetailsStub(Of TDetails, Data), validate As Action(Of TEntity, EntityValidationResultsBuilder))
                MyBase.New(name, validate)
                _stub = stub
            End Sub

            Friend MustOverride Function CreateProperty(entity As TEntity) As EntityProperty(Of TEntity, TDetails, TValue)

            Friend Overrides Function GetProperty(details As TDetails) As Object
                Dim found As EntityProperty(Of TEntity, TDetails, TValue) = Nothing
                _stub(Sub(d As TDetails, ByRef data As Data, state As Object)
                          If data.Property Is Nothing Then data.Property = CreateProperty(d.Entity)
                          found = data.Property
                      End Sub, details, Nothing)
                Return found
            End Function
        End Class
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Details.Framework

    Public Class EntityStorageProperty(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), T)
        Inherits EntityProperty(Of TEntity, TDetails, T)

        Friend Sub New(entity As TEntity, entry As Entry)
            MyBase.New(entry.Name, Function() EntityDetails(Of TEntity, TDetails).GetValue(entity, entry))
        End Sub

        Public NotInheritable Class Entry
            Inherits PropertyEntry

            Friend ReadOnly GetImplementationValue As Func(Of TDetails, T)
            Friend ReadOnly SetImplementationValue As Action(Of TDetails, T)
            Friend ReadOnly OnValueChanged As Action(Of TEntity)

            ''' <summary>
            ''' The computeIsReadOnly hook is accepted but never kept or called in this stub, so
            ''' nothing here decides whether the property is read-only, unlike LightSwitch, where
            ''' this hook computes whether the property is read-only for the entity.
            ''' </summary>
            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), computeIsReadOnly As Func(Of TEntity, Boolean), validate As Action(Of TEntity, EntityValidationResultsBuilder), getImplementationValue As Func(Of TDetails, T), setImplementationValue As Action(Of TDetails, T), onValueChanged As Action(Of TEntity))
                MyBase.New(name, stub, validate)
                Me.GetImplementationValue = getImplementationValue
                Me.SetImplementationValue = setImplementationValue
                Me.OnValueChanged = onValueChanged
            End Sub

            Friend Overrides Function CreateProperty(entity As TEntity) As EntityProperty(Of TEntity, TDetails, T)
                Return New EntityStorageProperty(Of TEntity, TDetails, T)(entity, Me)
            End Function
        End Class
    End Class

    Public Class EntityComputedProperty(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), T)
        Inherits EntityProperty(Of TEntity, TDetails, T)

        Friend Sub New(entity As TEntity, entry As Entry)
            MyBase.New(entry.Name, Function() EntityDetails(Of TEntity, TDetails).GetValue(entity, entry))
        End Sub

        Public NotInheritable Class Entry
            Inherits PropertyEntry

            Friend ReadOnly ComputeValue As Func(Of TEntity, T)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), validate As Action(Of TEntity, EntityValidationResultsBuilder), computeValue As Func(Of TEntity, T))
                MyBase.New(name, stub, validate)
                Me.ComputeValue = computeValue
            End Sub

            Friend Overrides Function CreateProperty(entity As TEntity) As EntityProperty(Of TEntity, TDetails, T)
                Return New EntityComputedProperty(Of TEntity, TDetails, T)(entity, Me)
            End Function
        End Class
    End Class

    Public Class EntityReferenceProperty(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), T)
        Inherits EntityProperty(Of TEntity, TDetails, T)

        Friend Sub New(entity As TEntity, entry As Entry)
            MyBase.New(entry.Name, Function() EntityDetails(Of TEntity, TDetails).GetValue(entity, entry))
        End Sub

        Public NotInheritable Class Entry
            Inherits PropertyEntry

            Friend ReadOnly GetCoreImplementationValue As Func(Of TDetails, IEntityImplementation)
            Friend ReadOnly GetImplementationValue As Func(Of TDetails, T)
            Friend ReadOnly SetImplementationValue As Action(Of TDetails, T)
            Friend ReadOnly OnValueChanged As Action(Of TEntity)

            ''' <summary>
            ''' As with storage properties, computeIsReadOnly is ignored here, while LightSwitch
            ''' uses it to decide whether the reference property is read-only.
            ''' </summary>
            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), computeIsReadOnly As Func(Of TEntity, Boolean), validate As Action(Of TEntity, EntityValidationResultsBuilder), getCoreImplementationValue As Func(Of TDetails, IEntityImplementation), getImplementationValue As Func(Of TDetails, T), setImplementationValue As Action(Of TDetails, T), refresh As Action(Of TDetails), onValueChanged As Action(Of TEntity))
                MyBase.New(name, stub, validate)
                Me.GetCoreImplementationValue = getCoreImplementationValue
                Me.GetImplementationValue = getImplementationValue
                Me.SetImplementationValue = setImplementationValue
                Me.OnValueChanged = onValueChanged
            End Sub

            Friend Overrides Function CreateProperty(entity As TEntity) As EntityProperty(Of TEntity, TDetails, T)
                Return New EntityReferenceProperty(Of TEntity, TDetails, T)(entity, Me)
            End Function
        End Class
    End Class

    Public Class EntityCollectionProperty(Of TEntity As Class, TDetails As EntityDetails(Of TEntity, TDetails), T)
        Inherits EntityProperty(Of TEntity, TDetails, EntityCollection(Of T))

        Friend Sub New(entity As TEntity, entry As Entry)
            MyBase.New(entry.Name, Function() EntityDetails(Of TEntity, TDetails).GetValue(entity, entry))
        End Sub

        Public NotInheritable Class Entry
            Inherits PropertyEntry

            Friend ReadOnly GetReferencedEntities As Func(Of TDetails, IEnumerable(Of T))
            Friend ReadOnly GetEntityCollection As Func(Of TDetails, IEnumerable)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), getReferencedEntities As Func(Of TDetails, IEnumerable(Of T)), getEntityCollection As Func(Of TDetails, IEnumerable))
                MyBase.New(name, stub, Nothing)
                Me.GetReferencedEntities = getReferencedEntities
                Me.GetEntityCollection = getEntityCollection
            End Sub

            Friend Overrides Function CreateProperty(entity As TEntity) As EntityProperty(Of TEntity, TDetails, EntityCollection(Of T))
                Return New EntityCollectionProperty(Of TEntity, TDetails, T)(entity, Me)
            End Function
        End Class
    End Class

    Public Class EntityCommandSet(Of TEntity, TDetails)
    End Class

    Public Class EntityMethodSet(Of TEntity, TDetails)
    End Class

End Namespace

' Defines the Customer entity: an integer Id, a CustomerName string, a RowVersion byte array, and
' two related collections, Order and Drawings. Each public property forwards to the shared
' EntityDetails helpers and passes a shared entry from PropertySetProperties that names the
' property. Each entry holds delegates that reach this instance's Data field in DetailsClass,
' report read-only state, validate, and move values to and from the implementation object
' described by IImplementation. DetailsClass also registers the factory and hooks for creating a
' Customer. Its shared constructor touches the entry table so that the entries are built before
' DetailsClass's shared state is used.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base

''' <summary>
''' The class is sealed and passes itself and its nested DetailsClass as the generic arguments of
''' EntityObject, so the Details member used below is typed to this entity's own details class.
''' </summary>
<GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
Public NotInheritable Class Customer
    Inherits EntityObject(Of Customer, Customer.DetailsClass)

    #Region "Constructors"

    ''' <summary>
    ''' Chains to the one-argument constructor with a typed Nothing, so an entity built without a
    ''' set goes through the same base call and Initialize step as one built with a set.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New()
        Me.New(DirectCast(Nothing, Global.Microsoft.LightSwitch.Framework.EntitySet(Of Customer)))
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New(ByVal entitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Customer))
        ' VB requires the base constructor call to be the first statement, so the entity set is
        ' handed to EntityObject before anything else runs.
        MyBase.New(entitySet)
        ' Initialize runs only after the base part of the object exists. It receives the finished
        ' instance, so both constructors end in the same setup.
        Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).Initialize(Me)
    End Sub

    #End Region

    #Region "Helpers to provide typed access to data"

    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Private ReadOnly Property Application As Global.Microsoft.LightSwitch.IApplication(Of DataWorkspace)
        Get
            ' Returns the application-wide current instance, not a value tied to this entity, so
            ' every Customer sees the same object here.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Private ReadOnly Property DataWorkspace As DataWorkspace
        Get
            ' Walks from this entity's details to its entity set, from the set to its data
            ' service, and from the service to its workspace, then casts the result to the typed
            ' DataWorkspace. If any link in the chain is Nothing, the access throws
            ' NullReferenceException. If the workspace has another type, DirectCast throws
            ' InvalidCastException.
            Return DirectCast(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace, DataWorkspace)
        End Get
    End Property

    #End Region

#Region "Entity Properties"

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property Id As Int32
        Get
            ' No field in Customer holds the value. The PropertySetProperties.Id entry tells
            ' GetValue which property is meant, and that entry carries the Id delegates defined
            ' further down.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetValue(Of Global.System.Int32)(Me, Customer.DetailsClass.PropertySetProperties.Id)
        End Get
        Set
            ' Writes through the same Id entry. The entry's change hook, _Id_OnValueChanged, is
            ' empty, so this entity adds no side effects of its own after a change.
            Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).SetValue(Of Global.System.Int32)(Me, Customer.DetailsClass.PropertySetProperties.Id, value)
        End Set
    End Property

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property CustomerName As String
        Get
            ' May return Nothing, because _CustomerName_Validate adds no rule about presence or
            ' length.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetValue(Of Global.System.String)(Me, Customer.DetailsClass.PropertySetProperties.CustomerName)
        End Get
        Set
            Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).SetValue(Of Global.System.String)(Me, Customer.DetailsClass.PropertySetProperties.CustomerName, value)
        End Set
    End Property

    ''' <summary>
    ''' EditorBrowsableState.Advanced hides this from ordinary IntelliSense lists. It is still
    ''' public and writable through the same entry-based path as Id.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <EditorBrowsable(EditorBrowsableState.Advanced)>
    Public Property RowVersion As Byte()
        Get
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetValue(Of Global.System.Byte())(Me, Customer.DetailsClass.PropertySetProperties.RowVersion)
        End Get
        Set
            Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).SetValue(Of Global.System.Byte())(Me, Customer.DetailsClass.PropertySetProperties.RowVersion, value)
        End Set
    End Property

#End Region

#Region "Navigation Properties"

    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property Order As EntityCollection(Of Global.LightSwitchApplication.Order)
        Get
            ' Has no setter. GetValue with the Order collection entry yields the related orders,
            ' and the entry's delegates decide where they come from.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetValue(Of Global.LightSwitchApplication.Order)(Me, Customer.DetailsClass.PropertySetProperties.Order)
        End Get
    End Property

    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property OrderQuery As IDataServiceQueryable(Of Global.LightSwitchApplication.Order)
        Get
            ' Uses the same Order entry as the Order property, but through GetQuery. The result is
            ' a queryable, so callers can add query operators before any results are fetched.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetQuery(Of Global.LightSwitchApplication.Order)(Me, Customer.DetailsClass.PropertySetProperties.Order)
        End Get
    End Property

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property Drawings As EntityCollection(Of Global.LightSwitchApplication.Drawing)
        Get
            ' Works like Order. The Drawings entry selects the Drawing relationship instead.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetValue(Of Global.LightSwitchApplication.Drawing)(Me, Customer.DetailsClass.PropertySetProperties.Drawings)
        End Get
    End Property

    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property DrawingsQuery As IDataServiceQueryable(Of Global.LightSwitchApplication.Drawing)
        Get
            ' Gives a queryable over the Drawings relationship, parallel to OrderQuery.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).GetQuery(Of Global.LightSwitchApplication.Drawing)(Me, Customer.DetailsClass.PropertySetProperties.Drawings)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Implements the entity-specific details.
    ''' Do NOT use this class from any code directly - use only the Properties, Methods and Commands listed below.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass, Customer.DetailsClass.IImplementation, Customer.DetailsClass.PropertySet, Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Customer, Customer.DetailsClass), Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Customer, Customer.DetailsClass))

        #Region "Property CreateNew and Validate Methods"

        ''' <summary>
        ''' Factory registered in __CustomerEntry. It builds a Customer already bound to the given
        ''' entity set, which runs the full constructor, including Initialize.
        ''' </summary>
        Private Shared Function __Customer_CreateNew(ByVal es As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Customer)) As Customer
            Return New Customer(es)
        End Function

        ''' <summary>
        ''' Creation hook registered in __CustomerEntry. Its body is empty, so nothing here gives a
        ''' new Customer starting values.
        ''' </summary>
        Private Shared Sub __Customer_Created(ByVal e As Customer)
        End Sub

        ''' <summary>
        ''' Registered in __CustomerEntry as the save-with-errors decision for one Customer.
        ''' </summary>
        Private Shared Function __Customer_AllowSaveWithErrors(ByVal e As Customer) As Boolean
            Dim AllowSaveWithErrors As Boolean
            ' The local is never assigned and VB initializes Boolean to False, so this returns
            ' False for every Customer.
            Return AllowSaveWithErrors
        End Function

        #End Region

        #Region "Instance and Shared Details Instances"

        ''' <summary>
        ''' Built once per type as a shared read-only field. It binds the factory, the creation hook
        ''' and the save-with-errors check together as delegates.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __CustomerEntry As Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).Entry = _
            New Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass).Entry(AddressOf __Customer_CreateNew, AddressOf __Customer_Created, AddressOf __Customer_AllowSaveWithErrors)

        #End Region

        #Region "Collection Properties"

        ''' <summary>
        ''' Per-instance storage slot for Id. The only code here that touches it is _Id_Stub, which
        ''' hands it to a framework callback.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Id As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32).Data

        ''' <summary>
        ''' Per-instance storage slot for CustomerName, reached only through _CustomerName_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _CustomerName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String).Data

        ''' <summary>
        ''' Per-instance storage slot for RowVersion, reached only through _RowVersion_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _RowVersion As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte()).Data

        ''' <summary>
        ''' Per-instance data for the Order collection. It is passed both to callbacks by
        ''' _Order_Stub and to GetReferencedEntities by _Order_GetReferencedEntities.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Order As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order).Data

        ''' <summary>
        ''' Per-instance data for the Drawings collection, used the same way as _Order.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Drawings As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing).Data

        #End Region

        #Region "Instance and Shared Details Class Constructors"

        Shared Sub New()
            ' Reading a shared field of PropertySetProperties forces that class to run its shared
            ' initializers, so every property entry exists once DetailsClass's shared setup has
            ' run. The local variable itself is never read.
            Dim initializeEntry As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32).Entry = Customer.DetailsClass.PropertySetProperties.Id
        End Sub

        #End Region

        #Region "Properties"

        Public Overloads ReadOnly Property Commands As Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Customer, Customer.DetailsClass)
            Get
                ' Re-exposes the base command set under the Customer-specific generic type.
                Return MyBase.Commands
            End Get
        End Property

        Public Overloads ReadOnly Property Methods As Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Customer, Customer.DetailsClass)
            Get
                ' Re-exposes the base method set under the Customer-specific generic type.
                Return MyBase.Methods
            End Get
        End Property

        Public Overloads ReadOnly Property Properties As Global.LightSwitchApplication.Customer.DetailsClass.PropertySet
            Get
                ' The base generic argument is already PropertySet, so this returns the same
                ' object. Callers get the Id, CustomerName and other members without a cast.
                Return MyBase.Properties
            End Get
        End Property

        #End Region

        #Region "PropertySet"

        ''' <summary>
        ''' Contains properties of the current entity.
        ''' Do NOT use this class from any code directly - use only the Properties listed below.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityPropertySet(Of Customer, Customer.DetailsClass)

            Public Shadows ReadOnly Property Id As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32)
                Get
                    ' GetItem looks the property up by its shared entry. TryCast yields Nothing,
                    ' rather than throwing, if the item is not the expected storage-property type.
                    Return TryCast(MyBase.GetItem(Customer.DetailsClass.PropertySetProperties.Id), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32))
                End Get
            End Property

            Public Shadows ReadOnly Property CustomerName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String)
                Get
                    ' Same lookup as Id, keyed by the CustomerName entry and cast to a String
                    ' storage property.
                    Return TryCast(MyBase.GetItem(Customer.DetailsClass.PropertySetProperties.CustomerName), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String))
                End Get
            End Property

            Public Shadows ReadOnly Property RowVersion As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte())
                Get
                    ' Same lookup, keyed by the RowVersion entry and cast to a byte-array storage
                    ' property.
                    Return TryCast(MyBase.GetItem(Customer.DetailsClass.PropertySetProperties.RowVersion), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte()))
                End Get
            End Property

            Public Shadows ReadOnly Property Order As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order)
                Get
                    ' Collection lookup keyed by the Order entry. It yields Nothing if the stored
                    ' item is not an EntityCollectionProperty of Order.
                    Return TryCast(MyBase.GetItem(Customer.DetailsClass.PropertySetProperties.Order), Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order))
                End Get
            End Property

            Public Shadows ReadOnly Property Drawings As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing)
                Get
                    ' Collection lookup keyed by the Drawings entry, with the same TryCast
                    ' behavior.
                    Return TryCast(MyBase.GetItem(Customer.DetailsClass.PropertySetProperties.Drawings), Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Defines a Property entry for each property.
        ''' </summary>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        <EditorBrowsable(EditorBrowsableState.Never)>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' The entry takes the name "Id" and then six delegates by position: stub, read-only
            ''' check, validation, get, set and value-changed. Swapping two delegates with matching
            ''' signatures would bind them to the wrong roles without any compile error.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Id As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32).Entry =
                New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32).Entry("Id",
                    AddressOf _Id_Stub,
                    AddressOf _Id_ComputeIsReadOnly,
                    AddressOf _Id_Validate,
                    AddressOf _Id_GetImplementationValue,
                    AddressOf _Id_SetImplementationValue,
                    AddressOf _Id_OnValueChanged)

            ''' <summary>
            ''' Same six-delegate layout as Id, bound to the CustomerName routines.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly CustomerName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String).Entry =
                New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String).Entry("CustomerName",
                    AddressOf _CustomerName_Stub,
                    AddressOf _CustomerName_ComputeIsReadOnly,
                    AddressOf _CustomerName_Validate,
                    AddressOf _CustomerName_GetImplementationValue,
                    AddressOf _CustomerName_SetImplementationValue,
                    AddressOf _CustomerName_OnValueChanged)

            ''' <summary>
            ''' Same six-delegate layout, bound to the RowVersion routines.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly RowVersion As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte()).Entry =
                New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte()).Entry("RowVersion",
                    AddressOf _RowVersion_Stub,
                    AddressOf _RowVersion_ComputeIsReadOnly,
                    AddressOf _RowVersion_Validate,
                    AddressOf _RowVersion_GetImplementationValue,
                    AddressOf _RowVersion_SetImplementationValue,
                    AddressOf _RowVersion_OnValueChanged)

            ''' <summary>
            ''' Collection entries take only three delegates: a stub for the Data field, a typed
            ''' lookup of the referenced entities, and the raw collection from the implementation.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Order As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order).Entry =
                New Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order).Entry("Order",
                    AddressOf _Order_Stub,
                    AddressOf _Order_GetReferencedEntities,
                    AddressOf _Order_GetEntityCollection)

            ''' <summary>
            ''' Same three-delegate layout as Order, bound to the Drawings routines.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Drawings As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing).Entry =
                New Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing).Entry("Drawings",
                    AddressOf _Drawings_Stub,
                    AddressOf _Drawings_GetReferencedEntities,
                    AddressOf _Drawings_GetEntityCollection)


            Private Shared Sub _Id_Stub(ByVal c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Customer.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Int32).Data), ByVal d As Customer.DetailsClass, ByVal sf As Global.System.Object)
                ' Calls the callback with the details object, that object's _Id slot and the state
                ' object sf. sf is passed through untouched, so the callback decides what it
                ' means.
                c(d, d._Id, sf)
            End Sub

            Private Shared Function _Id_ComputeIsReadOnly(ByVal e As Customer) As Boolean
                ' Never assigned, so it defaults to False. For every Customer this hook reports Id
                ' as not read-only.
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds nothing to r, so no validation result for Id ever comes from this entity.
            ''' </summary>
            Private Shared Sub _Id_Validate(ByVal e As Customer, ByVal r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _Id_GetImplementationValue(ByVal d As Customer.DetailsClass) As Global.System.Int32
                ' Reads through the IImplementation contract on the backing object, not from the
                ' _Id slot.
                Return d.ImplementationEntity.Id
            End Function

            Private Shared Sub _Id_SetImplementationValue(ByVal d As Customer.DetailsClass, ByVal v As Global.System.Int32)
                ' Writes straight into the backing object. No range or uniqueness check happens
                ' here.
                d.ImplementationEntity.Id = v
            End Sub

            ''' <summary>
            ''' Empty change hook, so changing Id triggers no entity-specific follow-up.
            ''' </summary>
            Private Shared Sub _Id_OnValueChanged(ByVal e As Customer)
            End Sub

            Private Shared Sub _CustomerName_Stub(ByVal c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Customer.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.String).Data), ByVal d As Customer.DetailsClass, ByVal sf As Global.System.Object)
                ' Same pattern as _Id_Stub, passing the _CustomerName slot.
                c(d, d._CustomerName, sf)
            End Sub

            Private Shared Function _CustomerName_ComputeIsReadOnly(ByVal e As Customer) As Boolean
                ' Never assigned, so it is False, and CustomerName is never reported read-only by
                ' this hook.
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results, so an empty string or Nothing for CustomerName passes this check.
            ''' </summary>
            Private Shared Sub _CustomerName_Validate(ByVal e As Customer, ByVal r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _CustomerName_GetImplementationValue(ByVal d As Customer.DetailsClass) As Global.System.String
                ' Reads the name from the implementation object through IImplementation.
                Return d.ImplementationEntity.CustomerName
            End Function

            Private Shared Sub _CustomerName_SetImplementationValue(ByVal d As Customer.DetailsClass, ByVal v As Global.System.String)
                ' Stores v as given, including Nothing.
                d.ImplementationEntity.CustomerName = v
            End Sub

            ''' <summary>
            ''' Empty change hook for CustomerName.
            ''' </summary>
            Private Shared Sub _CustomerName_OnValueChanged(ByVal e As Customer)
            End Sub

            Private Shared Sub _RowVersion_Stub(ByVal c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Customer.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Customer, Customer.DetailsClass, Global.System.Byte()).Data), ByVal d As Customer.DetailsClass, ByVal sf As Global.System.Object)
                ' Same pattern as _Id_Stub, passing the _RowVersion slot.
                c(d, d._RowVersion, sf)
            End Sub

            Private Shared Function _RowVersion_ComputeIsReadOnly(ByVal e As Customer) As Boolean
                ' Never assigned, so it is False, and this hook never marks RowVersion read-only.
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' No validation rule for RowVersion, so an empty or Nothing array adds no result here.
            ''' </summary>
            Private Shared Sub _RowVersion_Validate(ByVal e As Customer, ByVal r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _RowVersion_GetImplementationValue(ByVal d As Customer.DetailsClass) As Global.System.Byte()
                ' Returns the array reference held by the implementation object.
                Return d.ImplementationEntity.RowVersion
            End Function

            Private Shared Sub _RowVersion_SetImplementationValue(ByVal d As Customer.DetailsClass, ByVal v As Global.System.Byte())
                ' Stores the given array reference in the implementation object.
                d.ImplementationEntity.RowVersion = v
            End Sub

            ''' <summary>
            ''' Empty change hook for RowVersion.
            ''' </summary>
            Private Shared Sub _RowVersion_OnValueChanged(ByVal e As Customer)
            End Sub

            Private Shared Sub _Order_Stub(ByVal c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Customer.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Order).Data), ByVal d As Customer.DetailsClass, ByVal sf As Global.System.Object)
                ' Passes the per-instance _Order collection data to the callback, along with the
                ' details object and sf.
                c(d, d._Order, sf)
            End Sub

            Private Shared Function _Order_GetReferencedEntities(ByVal d As Customer.DetailsClass) As Global.System.Collections.Generic.IEnumerable(Of Global.LightSwitchApplication.Order)
                ' The cast to the two-argument EntityDetails base reaches its generic
                ' GetReferencedEntities. The call gets Order and Order.DetailsClass as type
                ' arguments, plus the Order entry and this instance's _Order data, and returns an
                ' IEnumerable(Of Order).
                Return DirectCast(d, Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass)).GetReferencedEntities(Of Global.LightSwitchApplication.Order, Global.LightSwitchApplication.Order.DetailsClass)(Customer.DetailsClass.PropertySetProperties.Order, d._Order)
            End Function

            Private Shared Function _Order_GetEntityCollection(ByVal d As Customer.DetailsClass) As Global.System.Collections.IEnumerable
                ' Returns the backing object's collection untyped. Callers that need typed Order
                ' items go through GetReferencedEntities instead.
                Return d.ImplementationEntity.Order
            End Function

            Private Shared Sub _Drawings_Stub(ByVal c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Customer.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Customer, Customer.DetailsClass, Global.LightSwitchApplication.Drawing).Data), ByVal d As Customer.DetailsClass, ByVal sf As Global.System.Object)
                ' Passes the per-instance _Drawings collection data to the callback, along with
                ' the details object and sf.
                c(d, d._Drawings, sf)
            End Sub

            Private Shared Function _Drawings_GetReferencedEntities(ByVal d As Customer.DetailsClass) As Global.System.Collections.Generic.IEnumerable(Of Global.LightSwitchApplication.Drawing)
                ' Same cast-and-call as _Order_GetReferencedEntities, using Drawing and
                ' Drawing.DetailsClass with the Drawings entry and _Drawings data.
                Return DirectCast(d, Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Customer, Customer.DetailsClass)).GetReferencedEntities(Of Global.LightSwitchApplication.Drawing, Global.LightSwitchApplication.Drawing.DetailsClass)(Customer.DetailsClass.PropertySetProperties.Drawings, d._Drawings)
            End Function

            Private Shared Function _Drawings_GetEntityCollection(ByVal d As Customer.DetailsClass) As Global.System.Collections.IEnumerable
                ' Returns the backing object's Drawings collection untyped.
                Return d.ImplementationEntity.Drawings
            End Function

        End Class

        ''' <summary>
        ''' Interface used to describe the members on the entity's implementation type.
        ''' </summary>
        Public Interface IImplementation
            Inherits Global.Microsoft.LightSwitch.Internal.IEntityImplementation

            ''' <summary>
            ''' The Get and Set delegates above read and write this member, so the backing object
            ''' must expose it with exactly this type.
            ''' </summary>
            Property Id As Global.System.Int32

            ''' <summary>
            ''' Target of the CustomerName Get and Set delegates.
            ''' </summary>
            Property CustomerName As Global.System.String

            ''' <summary>
            ''' Target of the RowVersion Get and Set delegates.
            ''' </summary>
            Property RowVersion As Global.System.Byte()

            ''' <summary>
            ''' Exposed only as a non-generic IEnumerable. The typed view of Order comes from
            ''' GetReferencedEntities, not from this member.
            ''' </summary>
            ReadOnly Property Order As Global.System.Collections.IEnumerable

            ''' <summary>
            ''' Untyped like Order. _Drawings_GetEntityCollection returns it unchanged.
            ''' </summary>
            ReadOnly Property Drawings As Global.System.Collections.IEnumerable
        End Interface

        #End Region

    End Class

End Class

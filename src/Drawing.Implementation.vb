Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

<GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
Partial Public Class Drawing

    #Region "Constructors"

    ''' <summary>
    ''' Builds a drawing with no entity set by passing Nothing to the constructor below.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New()
        Me.New(DirectCast(Nothing, EntitySet(Of Drawing)))
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New(ByVal entitySet As EntitySet(Of Drawing))
        ' Visual Basic requires the base constructor call to come first; Initialize then runs for
        ' this drawing with Drawing.DetailsClass, whose shared entries are defined further down.
        MyBase.New(entitySet)
        EntityDetails(Of Drawing, Drawing.DetailsClass).Initialize(Me)
    End Sub

    #End Region

#Region "Entity Properties"

    ''' <summary>
    ''' Reads and writes go through the shared DrawingNumber entry rather than a field; that entry's
    ''' callbacks reach the value stored on the implementation object.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property DrawingNumber As String
        Get
            Return EntityDetails(Of Drawing, Drawing.DetailsClass).GetValue(Of String)(Me, Drawing.DetailsClass.PropertySetProperties.DrawingNumber)
        End Get
        Set
            ' Example: Program assigns "D-2207" here; SetValue runs
            ' _DrawingNumber_SetImplementationValue, which stores the text on the implementation
            ' object, and the getter reads it back along the same path.
            EntityDetails(Of Drawing, Drawing.DetailsClass).SetValue(Of String)(Me, Drawing.DetailsClass.PropertySetProperties.DrawingNumber, value)
        End Set
    End Property

    ''' <summary>
    ''' Same path as DrawingNumber, for a Boolean flag whose entry has no validation or change logic
    ''' of its own.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property ToDelete As Boolean
        Get
            Return EntityDetails(Of Drawing, Drawing.DetailsClass).GetValue(Of Boolean)(Me, Drawing.DetailsClass.PropertySetProperties.ToDelete)
        End Get
        Set
            EntityDetails(Of Drawing, Drawing.DetailsClass).SetValue(Of Boolean)(Me, Drawing.DetailsClass.PropertySetProperties.ToDelete, value)
        End Set
    End Property

    ''' <summary>
    ''' Computed and read-only: the value comes from _TotalGreensheetsEntered_ComputeValue, which
    ''' asks the drawing's TotalGreensheetsEntered_Compute for it; there is no setter and no stored
    ''' field.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property TotalGreensheetsEntered As String
        Get
            Return EntityDetails(Of Drawing, Drawing.DetailsClass).GetValue(Of String)(Me, Drawing.DetailsClass.PropertySetProperties.TotalGreensheetsEntered)
        End Get
    End Property

    ''' <summary>
    ''' Takes and returns the Customer entity; the entry's set callback passes the customer's stored
    ''' object down to the implementation object's Customer.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property Customer As Customer
        Get
            Return EntityDetails(Of Drawing, Drawing.DetailsClass).GetValue(Of Customer)(Me, Drawing.DetailsClass.PropertySetProperties.Customer)
        End Get
        Set
            EntityDetails(Of Drawing, Drawing.DetailsClass).SetValue(Of Customer)(Me, Drawing.DetailsClass.PropertySetProperties.Customer, value)
        End Set
    End Property

#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' Drawn from the stored Greensheet list, which greensheet objects fill when their
    ''' DrawingNumber reference is pointed at this drawing.
    ''' </summary>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property Greensheet As EntityCollection(Of Greensheet)
        Get
            Return EntityDetails(Of Drawing, Drawing.DetailsClass).GetValue(Of Greensheet)(Me, Drawing.DetailsClass.PropertySetProperties.Greensheet)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Holds one drawing's per-property state and the shared entries that tell the base
    ''' EntityDetails how to create the entity and how to read, write, validate and compute each
    ''' property.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of Drawing, Drawing.DetailsClass, Drawing.DetailsClass.IImplementation, Drawing.DetailsClass.PropertySet, EntityCommandSet(Of Drawing, Drawing.DetailsClass), EntityMethodSet(Of Drawing, Drawing.DetailsClass))

        #Region "Property CreateNew and Validate Methods"

        ''' <summary>
        ''' Factory handed to __DrawingEntry; it builds a drawing tied to the given set through the
        ''' constructor above.
        ''' </summary>
        Private Shared Function __Drawing_CreateNew(ByVal es As EntitySet(Of Drawing)) As Drawing
            Return New Drawing(es)
        End Function

        ''' <summary>
        ''' Runs for a newly created drawing and forwards to the drawing's Drawing_Created.
        ''' </summary>
        Private Shared Sub __Drawing_Created(ByVal e As Drawing)
            e.Drawing_Created()
        End Sub

        ''' <summary>
        ''' The local is never assigned, so this always returns False.
        ''' </summary>
        Private Shared Function __Drawing_AllowSaveWithErrors(ByVal e As Drawing) As Boolean
            Dim AllowSaveWithErrors As Boolean
            Return AllowSaveWithErrors
        End Function

        #End Region

        #Region "Instance and Shared Details Instances"

        ''' <summary>
        ''' Registers the three entity-level callbacks above once for the Drawing type.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __DrawingEntry As EntityDetails(Of Drawing, Drawing.DetailsClass).Entry = _
            New EntityDetails(Of Drawing, Drawing.DetailsClass).Entry(AddressOf __Drawing_CreateNew, AddressOf __Drawing_Created, AddressOf __Drawing_AllowSaveWithErrors)

        #End Region

        #Region "Collection Properties"

        ''' <summary>
        ''' Per-instance state for DrawingNumber; only _DrawingNumber_Stub hands it out, which is
        ''' how the shared entry code reaches this private field.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _DrawingNumber As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String).Data

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ToDelete As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean).Data

        ''' <summary>
        ''' State for a computed value rather than a stored one; the value itself is produced by
        ''' _TotalGreensheetsEntered_ComputeValue.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _TotalGreensheetsEntered As EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String).Data

        ''' <summary>
        ''' Reference state for the Customer link, passed to GetImplementationValue,
        ''' SetImplementationValue and RefreshNavigationProperty in the callbacks below.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Customer As EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer).Data

        ''' <summary>
        ''' Collection state passed to GetReferencedEntities when the drawing's greensheets are
        ''' listed.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Greensheet As EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet).Data

        #End Region

        #Region "Instance and Shared Details Class Constructors"

        ''' <summary>
        ''' Reading one shared field of PropertySetProperties makes the runtime run that class's
        ''' shared initializers, so every property entry exists before this details class is in use.
        ''' </summary>
        Shared Sub New()
            Dim initializeEntry As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String).Entry = Drawing.DetailsClass.PropertySetProperties.DrawingNumber
        End Sub

        #End Region

        #Region "Properties"

        ''' <summary>
        ''' Commands, Methods and Properties return the base values unchanged, only under
        ''' Drawing-specific types, so callers need no cast.
        ''' </summary>
        Public Overloads ReadOnly Property Commands As EntityCommandSet(Of Drawing, Drawing.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        Public Overloads ReadOnly Property Methods As EntityMethodSet(Of Drawing, Drawing.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        Public Overloads ReadOnly Property Properties As Drawing.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        #End Region

        #Region "PropertySet"

        ''' <summary>
        ''' Typed lookups into the base property set, one per entity property, each keyed by the
        ''' matching shared entry in PropertySetProperties.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of Drawing, Drawing.DetailsClass)

            Public Shadows ReadOnly Property DrawingNumber As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String)
                Get
                    ' TryCast gives Nothing instead of throwing if the item under this entry is
                    ' not a String storage property.
                    Return TryCast(MyBase.GetItem(Drawing.DetailsClass.PropertySetProperties.DrawingNumber), EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String))
                End Get
            End Property

            Public Shadows ReadOnly Property ToDelete As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean)
                Get
                    Return TryCast(MyBase.GetItem(Drawing.DetailsClass.PropertySetProperties.ToDelete), EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean))
                End Get
            End Property

            ''' <summary>
            ''' Computed properties appear here as EntityComputedProperty, so code using the set can
            ''' tell them apart from stored ones.
            ''' </summary>
            Public Shadows ReadOnly Property TotalGreensheetsEntered As EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(Drawing.DetailsClass.PropertySetProperties.TotalGreensheetsEntered), EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String))
                End Get
            End Property

            Public Shadows ReadOnly Property Customer As EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer)
                Get
                    Return TryCast(MyBase.GetItem(Drawing.DetailsClass.PropertySetProperties.Customer), EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer))
                End Get
            End Property

            Public Shadows ReadOnly Property Greensheet As EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet)
                Get
                    Return TryCast(MyBase.GetItem(Drawing.DetailsClass.PropertySetProperties.Greensheet), EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' One shared entry per property, each built from its name and the static callbacks below;
        ''' the entity's properties and the PropertySet lookups both use these same objects as keys.
        ''' </summary>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        <EditorBrowsable(EditorBrowsableState.Never)>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' Storage entries take six callbacks in this order: stub, read-only test, validation,
            ''' getter, setter and change handler.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly DrawingNumber As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String).Entry =
                New EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String).Entry("DrawingNumber",
                    AddressOf _DrawingNumber_Stub,
                    AddressOf _DrawingNumber_ComputeIsReadOnly,
                    AddressOf _DrawingNumber_Validate,
                    AddressOf _DrawingNumber_GetImplementationValue,
                    AddressOf _DrawingNumber_SetImplementationValue,
                    AddressOf _DrawingNumber_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ToDelete As EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean).Entry =
                New EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean).Entry("ToDelete",
                    AddressOf _ToDelete_Stub,
                    AddressOf _ToDelete_ComputeIsReadOnly,
                    AddressOf _ToDelete_Validate,
                    AddressOf _ToDelete_GetImplementationValue,
                    AddressOf _ToDelete_SetImplementationValue,
                    AddressOf _ToDelete_OnValueChanged)

            ''' <summary>
            ''' Computed entries need only stub, validation and compute callbacks, since there is no
            ''' stored value to get, set or watch.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly TotalGreensheetsEntered As EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String).Entry =
                New EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String).Entry("TotalGreensheetsEntered",
                    AddressOf _TotalGreensheetsEntered_Stub,
                    AddressOf _TotalGreensheetsEntered_Validate,
                    AddressOf _TotalGreensheetsEntered_ComputeValue)

            ''' <summary>
            ''' Reference entries add a core getter that returns the raw stored object and a refresh
            ''' callback to the storage set.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Customer As EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer).Entry =
                New EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer).Entry("Customer",
                    AddressOf _Customer_Stub,
                    AddressOf _Customer_ComputeIsReadOnly,
                    AddressOf _Customer_Validate,
                    AddressOf _Customer_GetCoreImplementationValue,
                    AddressOf _Customer_GetImplementationValue,
                    AddressOf _Customer_SetImplementationValue,
                    AddressOf _Customer_Refresh,
                    AddressOf _Customer_OnValueChanged)

            ''' <summary>
            ''' Collection entries take a stub, a callback listing the linked entities and one
            ''' returning the raw stored list.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Greensheet As EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet).Entry =
                New EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet).Entry("Greensheet",
                    AddressOf _Greensheet_Stub,
                    AddressOf _Greensheet_GetReferencedEntities,
                    AddressOf _Greensheet_GetEntityCollection)

            Private Shared Sub _DrawingNumber_Stub(ByVal c As DetailsCallback(Of Drawing.DetailsClass, EntityStorageProperty(Of Drawing, Drawing.DetailsClass, String).Data), ByVal d As Drawing.DetailsClass, ByVal sf As Object)
                ' Passes the callback this instance's _DrawingNumber together with sf; d is the
                ' details object of the drawing being worked on.
                c(d, d._DrawingNumber, sf)
            End Sub

            ''' <summary>
            ''' IsReadOnly is never assigned, so this returns False and this rule never makes
            ''' DrawingNumber read-only.
            ''' </summary>
            Private Shared Function _DrawingNumber_ComputeIsReadOnly(ByVal e As Drawing) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Empty: DrawingNumber has no validation rule of its own.
            ''' </summary>
            Private Shared Sub _DrawingNumber_Validate(ByVal e As Drawing, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _DrawingNumber_GetImplementationValue(ByVal d As Drawing.DetailsClass) As String
                ' The stored value lives on the implementation object, such as an
                ' Implementation.Drawing, not in the details class.
                Return d.ImplementationEntity.DrawingNumber
            End Function

            Private Shared Sub _DrawingNumber_SetImplementationValue(ByVal d As Drawing.DetailsClass, ByVal v As String)
                d.ImplementationEntity.DrawingNumber = v
            End Sub

            ''' <summary>
            ''' Empty, so a change to DrawingNumber sets off nothing further here.
            ''' </summary>
            Private Shared Sub _DrawingNumber_OnValueChanged(ByVal e As Drawing)
            End Sub

            Private Shared Sub _ToDelete_Stub(ByVal c As DetailsCallback(Of Drawing.DetailsClass, EntityStorageProperty(Of Drawing, Drawing.DetailsClass, Boolean).Data), ByVal d As Drawing.DetailsClass, ByVal sf As Object)
                c(d, d._ToDelete, sf)
            End Sub

            Private Shared Function _ToDelete_ComputeIsReadOnly(ByVal e As Drawing) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            Private Shared Sub _ToDelete_Validate(ByVal e As Drawing, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' ToDelete is a plain stored Boolean, so get and set reach the implementation object
            ''' directly, as DrawingNumber does.
            ''' </summary>
            Private Shared Function _ToDelete_GetImplementationValue(ByVal d As Drawing.DetailsClass) As Boolean
                Return d.ImplementationEntity.ToDelete
            End Function

            Private Shared Sub _ToDelete_SetImplementationValue(ByVal d As Drawing.DetailsClass, ByVal v As Boolean)
                d.ImplementationEntity.ToDelete = v
            End Sub

            Private Shared Sub _ToDelete_OnValueChanged(ByVal e As Drawing)
            End Sub

            Private Shared Sub _TotalGreensheetsEntered_Stub(ByVal c As DetailsCallback(Of Drawing.DetailsClass, EntityComputedProperty(Of Drawing, Drawing.DetailsClass, String).Data), ByVal d As Drawing.DetailsClass, ByVal sf As Object)
                c(d, d._TotalGreensheetsEntered, sf)
            End Sub

            Private Shared Sub _TotalGreensheetsEntered_Validate(ByVal e As Drawing, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' result starts as Nothing and goes to the drawing's compute method; whatever it holds
            ''' after that call is returned, so if the call leaves it alone TotalGreensheetsEntered
            ''' reads Nothing.
            ''' </summary>
            Private Shared Function _TotalGreensheetsEntered_ComputeValue(ByVal e As Drawing) As String
                Dim result As String = Nothing
                e.TotalGreensheetsEntered_Compute(result)
                Return result
            End Function

            Private Shared Sub _Customer_Stub(ByVal c As DetailsCallback(Of Drawing.DetailsClass, EntityReferenceProperty(Of Drawing, Drawing.DetailsClass, Customer).Data), ByVal d As Drawing.DetailsClass, ByVal sf As Object)
                c(d, d._Customer, sf)
            End Sub

            Private Shared Function _Customer_ComputeIsReadOnly(ByVal e As Drawing) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Empty: any Customer, including none, passes validation here.
            ''' </summary>
            Private Shared Sub _Customer_Validate(ByVal e As Drawing, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _Customer_GetCoreImplementationValue(ByVal d As Drawing.DetailsClass) As IEntityImplementation
                ' Returns the raw stored object, not the Customer entity; on an
                ' Implementation.Drawing that is the value last given to its Customer setter.
                Return d.ImplementationEntity.Customer
            End Function

            Private Shared Function _Customer_GetImplementationValue(ByVal d As Drawing.DetailsClass) As Customer
                ' Turns the stored object back into a Customer entity through the base
                ' GetImplementationValue, using the reference state in _Customer.
                Return d.GetImplementationValue(Of Customer, Customer.DetailsClass)(Drawing.DetailsClass.PropertySetProperties.Customer, d._Customer)
            End Function

            Private Shared Sub _Customer_SetImplementationValue(ByVal d As Drawing.DetailsClass, ByVal v As Customer)
                ' The lambda is where the stored link is written: when the implementation object
                ' is an Implementation.Drawing, i.Customer = ev runs its setter, which moves the
                ' drawing from its old customer's Drawings list to the new one's.
                d.SetImplementationValue(Of Customer, Customer.DetailsClass)(Drawing.DetailsClass.PropertySetProperties.Customer, d._Customer, Sub(i As Drawing.DetailsClass.IImplementation, ev As IEntityImplementation) i.Customer = ev, v)
            End Sub

            Private Shared Sub _Customer_Refresh(ByVal d As Drawing.DetailsClass)
                ' Refreshes the Customer link through the base helper with the same entry and the
                ' same state as the getter and setter.
                d.RefreshNavigationProperty(Of Customer)(Drawing.DetailsClass.PropertySetProperties.Customer, d._Customer)
            End Sub

            Private Shared Sub _Customer_OnValueChanged(ByVal e As Drawing)
            End Sub

            Private Shared Sub _Greensheet_Stub(ByVal c As DetailsCallback(Of Drawing.DetailsClass, EntityCollectionProperty(Of Drawing, Drawing.DetailsClass, Greensheet).Data), ByVal d As Drawing.DetailsClass, ByVal sf As Object)
                c(d, d._Greensheet, sf)
            End Sub

            Private Shared Function _Greensheet_GetReferencedEntities(ByVal d As Drawing.DetailsClass) As IEnumerable(Of Greensheet)
                ' Lists this drawing's Greensheet entities through the base GetReferencedEntities,
                ' keyed by the Greensheet entry and its state in _Greensheet.
                Return DirectCast(d, EntityDetails(Of Drawing, Drawing.DetailsClass)).GetReferencedEntities(Of Greensheet, Greensheet.DetailsClass)(Drawing.DetailsClass.PropertySetProperties.Greensheet, d._Greensheet)
            End Function

            Private Shared Function _Greensheet_GetEntityCollection(ByVal d As Drawing.DetailsClass) As IEnumerable
                ' Returns the stored list itself; on an Implementation.Drawing, Repoint, run by
                ' Implementation.Greensheet's DrawingNumber setter, adds and removes its items.
                Return d.ImplementationEntity.Greensheet
            End Function

        End Class

        ''' <summary>
        ''' The contract a stored drawing object must meet; links and lists are typed loosely as
        ''' IEntityImplementation and IEnumerable, and the entry callbacks above convert them.
        ''' </summary>
        Public Interface IImplementation
            Inherits IEntityImplementation

            Property DrawingNumber As String

            Property ToDelete As Boolean

            ''' <summary>
            ''' Holds the customer's stored object, not the Customer entity;
            ''' _Customer_GetImplementationValue maps it back.
            ''' </summary>
            Property Customer As IEntityImplementation

            ''' <summary>
            ''' Cannot be replaced through this interface; its contents change as greensheet
            ''' references point here or move away.
            ''' </summary>
            ReadOnly Property Greensheet As IEnumerable
        End Interface

        #End Region

    End Class

End Class

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

<GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
Partial Public Class Greensheet
    Inherits EntityObject(Of Greensheet, Greensheet.DetailsClass)

    #Region "Constructors"

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New()
        ' DirectCast gives Nothing the EntitySet(Of Greensheet) type, so the call goes to the
        ' one-argument constructor below. A Greensheet built this way starts with no owning set,
        ' but it still gets its details object through the same path.
        Me.New(DirectCast(Nothing, EntitySet(Of Greensheet)))
    End Sub

    ''' <summary>
    ''' Builds the entity over the given set, which may be Nothing as the parameterless constructor
    ''' passes, and then attaches its details object. Every property accessor below goes through
    ''' that details object, so none of them can work before this constructor has finished.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New(ByVal entitySet As EntitySet(Of Greensheet))
        ' The base part is constructed first, so Initialize below receives an object whose
        ' EntityObject state already exists.
        MyBase.New(entitySet)
        ' Creates and wires the DetailsClass instance for this entity. All GetValue and SetValue
        ' calls in the properties depend on it.
        EntityDetails(Of Greensheet, Greensheet.DetailsClass).Initialize(Me)
    End Sub

    #End Region

#Region "Entity Properties"

    ''' <summary>
    ''' Greensheet holds no field for this value. The getter and setter pass the shared DateEntered
    ''' entry to EntityDetails, and that entry carries the delegates that reach the per-instance
    ''' _DateEntered data and the implementation entity's DateEntered.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property DateEntered As Date
        Get
            ' The entry object identifies the property, and the Of Date type argument must match
            ' the entry's value type. Reading an entry of another type here would not be caught by
            ' the accessor itself.
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Date)(Me, Greensheet.DetailsClass.PropertySetProperties.DateEntered)
        End Get
        Set
            ' Writes go through SetValue with the same entry, not directly to the implementation
            ' entity. That entry is also where the read-only check, validation and change
            ' delegates for DateEntered are registered.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Date)(Me, Greensheet.DetailsClass.PropertySetProperties.DateEntered, value)
        End Set
    End Property

    ''' <summary>
    ''' Non-nullable Integer, so QtyOrdered can never be Nothing, and its default value is 0.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property QtyOrdered As Integer
        Get
            ' Reads through the shared QtyOrdered entry; the Of Integer argument matches
            ' EntityStorageProperty(Of ..., Integer).
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Integer)(Me, Greensheet.DetailsClass.PropertySetProperties.QtyOrdered)
        End Get
        Set
            ' The value is forwarded unchanged. No range check exists in the shown delegates, so
            ' negative or zero quantities pass through.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Integer)(Me, Greensheet.DetailsClass.PropertySetProperties.QtyOrdered, value)
        End Set
    End Property

    ''' <summary>
    ''' Rev is a String and may be Nothing. The only validation delegate registered for it,
    ''' _Rev_Validate, adds nothing.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property Rev As String
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of String)(Me, Greensheet.DetailsClass.PropertySetProperties.Rev)
        End Get
        Set
            ' Stored through the Rev entry, which ends in _Rev_SetImplementationValue writing
            ' IImplementation.Rev.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of String)(Me, Greensheet.DetailsClass.PropertySetProperties.Rev, value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal? lets SalesEach stay empty. Code that reads it must handle HasValue being False
    ''' instead of assuming 0.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property SalesEach As Decimal?
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.SalesEach)
        End Get
        Set
            ' Accepts Nothing as well as any Decimal; the entry's write delegate copies v to the
            ' implementation entity as given.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.SalesEach, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable like SalesEach, so an unset labor amount reads as Nothing, not 0.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property LaborEach As Decimal?
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.LaborEach)
        End Get
        Set
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.LaborEach, value)
        End Set
    End Property

    ''' <summary>
    ''' Third nullable per-unit amount. It follows the same storage path as SalesEach and LaborEach,
    ''' through its own entry and _ASMEEach data.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property ASMEEach As Decimal?
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.ASMEEach)
        End Get
        Set
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Decimal?)(Me, Greensheet.DetailsClass.PropertySetProperties.ASMEEach, value)
        End Set
    End Property

    ''' <summary>
    ''' Read-only, with no setter. Its value comes from the computed entry, whose
    ''' _MaterialCostTotal_ComputeValue runs MaterialCostTotal_Compute on this entity and returns
    ''' the result.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property MaterialCostTotal As Decimal
        Get
            ' If MaterialCostTotal_Compute leaves its result untouched, this reads 0, because the
            ' compute delegate starts result at Nothing, which for Decimal is 0.
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.MaterialCostTotal)
        End Get
    End Property

    ''' <summary>
    ''' Computed like MaterialCostTotal, but through its own entry and MaterialCostEach_Compute.
    ''' Unlike the stored per-unit amounts, it is a plain Decimal and never Nothing.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property MaterialCostEach As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.MaterialCostEach)
        End Get
    End Property

    ''' <summary>
    ''' Computed through SalesTotal_Compute. It has no setter, and IImplementation declares no
    ''' SalesTotal, so it is not held on the implementation entity.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property SalesTotal As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.SalesTotal)
        End Get
    End Property

    ''' <summary>
    ''' Computed through LaborTotal_Compute; it defaults to 0 when the compute call leaves result
    ''' unchanged.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property LaborTotal As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.LaborTotal)
        End Get
    End Property

    ''' <summary>
    ''' Computed through ExpenseTotal_Compute, with the same 0 starting value as the other Decimal
    ''' computed properties.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property ExpenseTotal As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.ExpenseTotal)
        End Get
    End Property

    ''' <summary>
    ''' Computed through Factor_Compute. Nothing here constrains its range; any limits come from
    ''' that compute method.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property Factor As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.Factor)
        End Get
    End Property

    ''' <summary>
    ''' Computed through ExpenseEach_Compute. It is read-only like every computed property in this
    ''' class.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property ExpenseEach As Decimal
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Decimal)(Me, Greensheet.DetailsClass.PropertySetProperties.ExpenseEach)
        End Get
    End Property

    ''' <summary>
    ''' String computed property. Its compute delegate starts result at Nothing, so it reads
    ''' Nothing, not an empty string, when SummaryGS_Compute assigns no value.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property SummaryGS As String
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of String)(Me, Greensheet.DetailsClass.PropertySetProperties.SummaryGS)
        End Get
    End Property

    ''' <summary>
    ''' Reference to a related Order entity. On the implementation side it is held as an
    ''' IEntityImplementation, and the entry's GetImplementationValue delegate turns that back into
    ''' an Order.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property Order As Order
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Order)(Me, Greensheet.DetailsClass.PropertySetProperties.Order)
        End Get
        Set
            ' v is forwarded as given, including Nothing. _Order_SetImplementationValue then
            ' writes the matching raw reference into IImplementation.Order.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Order)(Me, Greensheet.DetailsClass.PropertySetProperties.Order, value)
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this property holds a Drawing entity reference, keyed by the DrawingNumber
    ''' entry and stored as IImplementation.DrawingNumber.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property DrawingNumber As Drawing
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of Drawing)(Me, Greensheet.DetailsClass.PropertySetProperties.DrawingNumber)
        End Get
        Set
            ' Follows the same reference path as Order, using Drawing.DetailsClass and the
            ' _DrawingNumber data.
            EntityDetails(Of Greensheet, Greensheet.DetailsClass).SetValue(Of Drawing)(Me, Greensheet.DetailsClass.PropertySetProperties.DrawingNumber, value)
        End Set
    End Property

#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' Read-only navigation to the related GreensheetDetails rows, with no setter. The value is
    ''' read through the GreensheetDetails collection entry, whose GetEntityCollection delegate
    ''' returns IImplementation.GreensheetDetails.
    ''' </summary>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property GreensheetDetails As EntityCollection(Of GreensheetDetails)
        Get
            Return EntityDetails(Of Greensheet, Greensheet.DetailsClass).GetValue(Of GreensheetDetails)(Me, Greensheet.DetailsClass.PropertySetProperties.GreensheetDetails)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Per-entity companion that holds the state for every property (the Data fields below), the
    ''' shared Entry registrations in PropertySetProperties, and the IImplementation contract for
    ''' the backing entity. EditorBrowsable Never keeps it out of editor member lists.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of Greensheet, Greensheet.DetailsClass, Greensheet.DetailsClass.IImplementation, Greensheet.DetailsClass.PropertySet, EntityCommandSet(Of Greensheet, Greensheet.DetailsClass), EntityMethodSet(Of Greensheet, Greensheet.DetailsClass))

        #Region "Property CreateNew and Validate Methods"

        ''' <summary>
        ''' Factory delegate registered in __GreensheetEntry. It builds an entity bound to the given
        ''' set through the public one-argument constructor, so the new entity is initialized the
        ''' same way as any other.
        ''' </summary>
        Private Shared Function __Greensheet_CreateNew(ByVal es As EntitySet(Of Greensheet)) As Greensheet
            Return New Greensheet(es)
        End Function

        ''' <summary>
        ''' Creation hook delegate. It forwards to Greensheet_Created on the new entity and passes
        ''' no other state.
        ''' </summary>
        Private Shared Sub __Greensheet_Created(ByVal e As Greensheet)
            e.Greensheet_Created()
        End Sub

        ''' <summary>
        ''' Answers whether a Greensheet with validation errors may be saved. The local is never
        ''' assigned, so this returns the Boolean default False for every entity.
        ''' </summary>
        Private Shared Function __Greensheet_AllowSaveWithErrors(ByVal e As Greensheet) As Boolean
            Dim AllowSaveWithErrors As Boolean
            Return AllowSaveWithErrors
        End Function

        #End Region

        #Region "Instance and Shared Details Instances"

        ''' <summary>
        ''' A single shared entry binds the three delegates above. Because it is Shared ReadOnly, it
        ''' is built once during DetailsClass type initialization and is never replaced.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __GreensheetEntry As EntityDetails(Of Greensheet, Greensheet.DetailsClass).Entry = _
            New EntityDetails(Of Greensheet, Greensheet.DetailsClass).Entry(AddressOf __Greensheet_CreateNew, AddressOf __Greensheet_Created, AddressOf __Greensheet_AllowSaveWithErrors)

        #End Region

        #Region "Collection Properties"

        ''' <summary>
        ''' Per-instance storage data for DateEntered. In the shown code, only _DateEntered_Stub
        ''' touches it, handing it to a callback. It is hidden from debugger variable windows like
        ''' every field here.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _DateEntered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date).Data

        ''' <summary>
        ''' Storage data for QtyOrdered, reached through _QtyOrdered_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _QtyOrdered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer).Data

        ''' <summary>
        ''' Storage data for Rev, reached through _Rev_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Rev As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String).Data

        ''' <summary>
        ''' Storage data for SalesEach; its type argument Decimal? must match the entry and the
        ''' entity property.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _SalesEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data

        ''' <summary>
        ''' Storage data for LaborEach, also Decimal?.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _LaborEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data

        ''' <summary>
        ''' Storage data for ASMEEach, also Decimal?.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ASMEEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data

        ''' <summary>
        ''' Computed-property data rather than storage data. IImplementation declares no
        ''' MaterialCostTotal, so this value has no implementation-entity counterpart.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _MaterialCostTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for MaterialCostEach, reached only through _MaterialCostEach_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _MaterialCostEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for SalesTotal.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _SalesTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for LaborTotal.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _LaborTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for ExpenseTotal.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ExpenseTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for Factor.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Factor As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for ExpenseEach.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ExpenseEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Computed data for SummaryGS, typed String unlike the other computed fields.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _SummaryGS As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String).Data

        ''' <summary>
        ''' Reference data for Order. Besides the stub, it is passed to GetImplementationValue,
        ''' SetImplementationValue and RefreshNavigationProperty in the Order delegates.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Order As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order).Data

        ''' <summary>
        ''' Reference data for DrawingNumber, used by the same three helpers as _Order.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _DrawingNumber As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing).Data

        ''' <summary>
        ''' Collection data for GreensheetDetails. It is passed with the collection entry to
        ''' GetReferencedEntities.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _GreensheetDetails As EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails).Data

        #End Region

        #Region "Instance and Shared Details Class Constructors"

        ''' <summary>
        ''' Shared constructor. Reading one shared field of PropertySetProperties forces that
        ''' class's type initializer to run, so all its Entry fields, and the delegates they
        ''' capture, exist before any DetailsClass member is used.
        ''' </summary>
        Shared Sub New()
            ' DateEntered is just the first entry; reading any one of them initializes the whole
            ' class. The local itself is never read afterwards.
            Dim initializeEntry As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date).Entry = Greensheet.DetailsClass.PropertySetProperties.DateEntered
        End Sub

        #End Region

        #Region "Properties"

        ''' <summary>
        ''' Overloads re-exposes the base Commands under its concrete EntityCommandSet type and
        ''' returns whatever the base property returns.
        ''' </summary>
        Public Overloads ReadOnly Property Commands As EntityCommandSet(Of Greensheet, Greensheet.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        ''' <summary>
        ''' Same pattern for Methods, typed as EntityMethodSet(Of Greensheet,
        ''' Greensheet.DetailsClass).
        ''' </summary>
        Public Overloads ReadOnly Property Methods As EntityMethodSet(Of Greensheet, Greensheet.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Typed as the nested PropertySet, so callers get the strongly typed accessors below. The
        ''' base property already has that type through the fourth generic argument of the Inherits
        ''' line, so no cast is needed.
        ''' </summary>
        Public Overloads ReadOnly Property Properties As Greensheet.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        #End Region

        #Region "PropertySet"

        ''' <summary>
        ''' Typed view over the entity's property objects. Each accessor looks up an item by its
        ''' shared entry and casts it to the matching property kind and value type.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of Greensheet, Greensheet.DetailsClass)

            ''' <summary>
            ''' Shadows hides any same-named base member. TryCast yields Nothing instead of throwing
            ''' if the item stored under the entry is not an EntityStorageProperty of Date.
            ''' </summary>
            Public Shadows ReadOnly Property DateEntered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.DateEntered), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date))
                End Get
            End Property

            ''' <summary>
            ''' Typed storage-property accessor for QtyOrdered; Integer must match the entry's value
            ''' type for the cast to succeed.
            ''' </summary>
            Public Shadows ReadOnly Property QtyOrdered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.QtyOrdered), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer))
                End Get
            End Property

            ''' <summary>
            ''' Typed storage-property accessor for Rev.
            ''' </summary>
            Public Shadows ReadOnly Property Rev As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.Rev), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String))
                End Get
            End Property

            ''' <summary>
            ''' Typed accessor for SalesEach. Casting to a non-nullable Decimal variant here would
            ''' return Nothing, because TryCast requires an exact type match.
            ''' </summary>
            Public Shadows ReadOnly Property SalesEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.SalesEach), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?))
                End Get
            End Property

            ''' <summary>
            ''' Typed accessor for LaborEach, Decimal? like its entry.
            ''' </summary>
            Public Shadows ReadOnly Property LaborEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.LaborEach), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?))
                End Get
            End Property

            ''' <summary>
            ''' Typed accessor for ASMEEach, Decimal? like its entry.
            ''' </summary>
            Public Shadows ReadOnly Property ASMEEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.ASMEEach), EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?))
                End Get
            End Property

            ''' <summary>
            ''' Computed-property accessor. Its kind is EntityComputedProperty, so it exposes no
            ''' storage-style write path for MaterialCostTotal.
            ''' </summary>
            Public Shadows ReadOnly Property MaterialCostTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.MaterialCostTotal), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for MaterialCostEach.
            ''' </summary>
            Public Shadows ReadOnly Property MaterialCostEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.MaterialCostEach), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for SalesTotal.
            ''' </summary>
            Public Shadows ReadOnly Property SalesTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.SalesTotal), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for LaborTotal.
            ''' </summary>
            Public Shadows ReadOnly Property LaborTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.LaborTotal), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for ExpenseTotal.
            ''' </summary>
            Public Shadows ReadOnly Property ExpenseTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.ExpenseTotal), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for Factor.
            ''' </summary>
            Public Shadows ReadOnly Property Factor As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.Factor), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for ExpenseEach.
            ''' </summary>
            Public Shadows ReadOnly Property ExpenseEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.ExpenseEach), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal))
                End Get
            End Property

            ''' <summary>
            ''' Computed accessor for SummaryGS, with String as the value type.
            ''' </summary>
            Public Shadows ReadOnly Property SummaryGS As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.SummaryGS), EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String))
                End Get
            End Property

            ''' <summary>
            ''' Reference-property accessor. The Order type argument here is the entity type, not
            ''' the raw IEntityImplementation the backing entity stores.
            ''' </summary>
            Public Shadows ReadOnly Property Order As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.Order), EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order))
                End Get
            End Property

            ''' <summary>
            ''' Reference-property accessor for DrawingNumber, typed to Drawing.
            ''' </summary>
            Public Shadows ReadOnly Property DrawingNumber As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.DrawingNumber), EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing))
                End Get
            End Property

            ''' <summary>
            ''' Collection-property accessor whose element type is GreensheetDetails.
            ''' </summary>
            Public Shadows ReadOnly Property GreensheetDetails As EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails)
                Get
                    Return TryCast(MyBase.GetItem(Greensheet.DetailsClass.PropertySetProperties.GreensheetDetails), EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Registry of one shared Entry per property, plus the private delegates each entry binds.
        ''' Friend access limits the entries, which the entity accessors pass to GetValue and
        ''' SetValue, to this assembly.
        ''' </summary>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        <EditorBrowsable(EditorBrowsableState.Never)>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' Storage entry with a name string and six positional delegates: stub, read-only
            ''' check, validation, implementation read, implementation write and change
            ''' notification. Their order must follow the Entry constructor's parameter order;
            ''' swapping two with the same signature would still compile.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly DateEntered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date).Entry("DateEntered",
                    AddressOf _DateEntered_Stub,
                    AddressOf _DateEntered_ComputeIsReadOnly,
                    AddressOf _DateEntered_Validate,
                    AddressOf _DateEntered_GetImplementationValue,
                    AddressOf _DateEntered_SetImplementationValue,
                    AddressOf _DateEntered_OnValueChanged)

            ''' <summary>
            ''' Storage entry for QtyOrdered, with the same six-delegate layout as DateEntered.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly QtyOrdered As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer).Entry("QtyOrdered",
                    AddressOf _QtyOrdered_Stub,
                    AddressOf _QtyOrdered_ComputeIsReadOnly,
                    AddressOf _QtyOrdered_Validate,
                    AddressOf _QtyOrdered_GetImplementationValue,
                    AddressOf _QtyOrdered_SetImplementationValue,
                    AddressOf _QtyOrdered_OnValueChanged)

            ''' <summary>
            ''' Storage entry for Rev; the name string "Rev" is the only text name the entry
            ''' carries.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Rev As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String).Entry("Rev",
                    AddressOf _Rev_Stub,
                    AddressOf _Rev_ComputeIsReadOnly,
                    AddressOf _Rev_Validate,
                    AddressOf _Rev_GetImplementationValue,
                    AddressOf _Rev_SetImplementationValue,
                    AddressOf _Rev_OnValueChanged)

            ''' <summary>
            ''' Storage entry for SalesEach, with Decimal? throughout its delegates.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly SalesEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry("SalesEach",
                    AddressOf _SalesEach_Stub,
                    AddressOf _SalesEach_ComputeIsReadOnly,
                    AddressOf _SalesEach_Validate,
                    AddressOf _SalesEach_GetImplementationValue,
                    AddressOf _SalesEach_SetImplementationValue,
                    AddressOf _SalesEach_OnValueChanged)

            ''' <summary>
            ''' Storage entry for LaborEach.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly LaborEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry("LaborEach",
                    AddressOf _LaborEach_Stub,
                    AddressOf _LaborEach_ComputeIsReadOnly,
                    AddressOf _LaborEach_Validate,
                    AddressOf _LaborEach_GetImplementationValue,
                    AddressOf _LaborEach_SetImplementationValue,
                    AddressOf _LaborEach_OnValueChanged)

            ''' <summary>
            ''' Storage entry for ASMEEach.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ASMEEach As EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry =
                New EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Entry("ASMEEach",
                    AddressOf _ASMEEach_Stub,
                    AddressOf _ASMEEach_ComputeIsReadOnly,
                    AddressOf _ASMEEach_Validate,
                    AddressOf _ASMEEach_GetImplementationValue,
                    AddressOf _ASMEEach_SetImplementationValue,
                    AddressOf _ASMEEach_OnValueChanged)

            ''' <summary>
            ''' Computed entry that takes only stub, validation and compute delegates. There is no
            ''' read-only check and no implementation read or write, which matches the getter-only
            ''' MaterialCostTotal.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly MaterialCostTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("MaterialCostTotal",
                    AddressOf _MaterialCostTotal_Stub,
                    AddressOf _MaterialCostTotal_Validate,
                    AddressOf _MaterialCostTotal_ComputeValue)

            ''' <summary>
            ''' Computed entry for MaterialCostEach, with the same three-delegate layout.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly MaterialCostEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("MaterialCostEach",
                    AddressOf _MaterialCostEach_Stub,
                    AddressOf _MaterialCostEach_Validate,
                    AddressOf _MaterialCostEach_ComputeValue)

            ''' <summary>
            ''' Computed entry for SalesTotal.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly SalesTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("SalesTotal",
                    AddressOf _SalesTotal_Stub,
                    AddressOf _SalesTotal_Validate,
                    AddressOf _SalesTotal_ComputeValue)

            ''' <summary>
            ''' Computed entry for LaborTotal.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly LaborTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("LaborTotal",
                    AddressOf _LaborTotal_Stub,
                    AddressOf _LaborTotal_Validate,
                    AddressOf _LaborTotal_ComputeValue)

            ''' <summary>
            ''' Computed entry for ExpenseTotal.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ExpenseTotal As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("ExpenseTotal",
                    AddressOf _ExpenseTotal_Stub,
                    AddressOf _ExpenseTotal_Validate,
                    AddressOf _ExpenseTotal_ComputeValue)

            ''' <summary>
            ''' Computed entry for Factor.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Factor As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("Factor",
                    AddressOf _Factor_Stub,
                    AddressOf _Factor_Validate,
                    AddressOf _Factor_ComputeValue)

            ''' <summary>
            ''' Computed entry for ExpenseEach.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ExpenseEach As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Entry("ExpenseEach",
                    AddressOf _ExpenseEach_Stub,
                    AddressOf _ExpenseEach_Validate,
                    AddressOf _ExpenseEach_ComputeValue)

            ''' <summary>
            ''' Computed entry for SummaryGS, with a String value type.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly SummaryGS As EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String).Entry =
                New EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String).Entry("SummaryGS",
                    AddressOf _SummaryGS_Stub,
                    AddressOf _SummaryGS_Validate,
                    AddressOf _SummaryGS_ComputeValue)

            ''' <summary>
            ''' Reference entry with eight delegates. Beyond those of a storage entry, it adds
            ''' GetCoreImplementationValue, which yields the raw IEntityImplementation, and Refresh,
            ''' which re-reads the navigation.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Order As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order).Entry =
                New EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order).Entry("Order",
                    AddressOf _Order_Stub,
                    AddressOf _Order_ComputeIsReadOnly,
                    AddressOf _Order_Validate,
                    AddressOf _Order_GetCoreImplementationValue,
                    AddressOf _Order_GetImplementationValue,
                    AddressOf _Order_SetImplementationValue,
                    AddressOf _Order_Refresh,
                    AddressOf _Order_OnValueChanged)

            ''' <summary>
            ''' Reference entry for DrawingNumber, laid out exactly like the Order entry but bound
            ''' to Drawing.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly DrawingNumber As EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing).Entry =
                New EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing).Entry("DrawingNumber",
                    AddressOf _DrawingNumber_Stub,
                    AddressOf _DrawingNumber_ComputeIsReadOnly,
                    AddressOf _DrawingNumber_Validate,
                    AddressOf _DrawingNumber_GetCoreImplementationValue,
                    AddressOf _DrawingNumber_GetImplementationValue,
                    AddressOf _DrawingNumber_SetImplementationValue,
                    AddressOf _DrawingNumber_Refresh,
                    AddressOf _DrawingNumber_OnValueChanged)

            ''' <summary>
            ''' Collection entry with three delegates: the stub, the typed referenced-entity
            ''' enumerator, and the raw collection from the implementation entity.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly GreensheetDetails As EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails).Entry =
                New EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails).Entry("GreensheetDetails",
                    AddressOf _GreensheetDetails_Stub,
                    AddressOf _GreensheetDetails_GetReferencedEntities,
                    AddressOf _GreensheetDetails_GetEntityCollection)

            ''' <summary>
            ''' Passes the callback this details object, its _DateEntered field and the caller's sf
            ''' state. This lets shared entry code work on per-instance data without naming the
            ''' field, and sf is passed through untouched.
            ''' </summary>
            Private Shared Sub _DateEntered_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Date).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._DateEntered, sf)
            End Sub

            ''' <summary>
            ''' IsReadOnly is never assigned, so this returns False for every entity, and this check
            ''' never makes DateEntered read-only.
            ''' </summary>
            Private Shared Function _DateEntered_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Empty, so it adds no entries to r, and DateEntered produces no property-level
            ''' validation results from this delegate.
            ''' </summary>
            Private Shared Sub _DateEntered_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads straight from the backing implementation entity through
            ''' IImplementation.DateEntered.
            ''' </summary>
            Private Shared Function _DateEntered_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Date
                Return d.ImplementationEntity.DateEntered
            End Function

            ''' <summary>
            ''' Writes v to the implementation entity unchanged; no conversion or range check
            ''' happens here.
            ''' </summary>
            Private Shared Sub _DateEntered_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Date)
                d.ImplementationEntity.DateEntered = v
            End Sub

            ''' <summary>
            ''' No change reaction is registered for DateEntered.
            ''' </summary>
            Private Shared Sub _DateEntered_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _QtyOrdered to the callback, with the same shape as the DateEntered stub.
            ''' </summary>
            Private Shared Sub _QtyOrdered_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Integer).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._QtyOrdered, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False, so QtyOrdered is never read-only through this check.
            ''' </summary>
            Private Shared Function _QtyOrdered_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no validation results; a QtyOrdered of 0 or below is not reported here.
            ''' </summary>
            Private Shared Sub _QtyOrdered_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads IImplementation.QtyOrdered directly.
            ''' </summary>
            Private Shared Function _QtyOrdered_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Integer
                Return d.ImplementationEntity.QtyOrdered
            End Function

            ''' <summary>
            ''' Writes v to IImplementation.QtyOrdered unchanged.
            ''' </summary>
            Private Shared Sub _QtyOrdered_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Integer)
                d.ImplementationEntity.QtyOrdered = v
            End Sub

            ''' <summary>
            ''' Empty change hook for QtyOrdered.
            ''' </summary>
            Private Shared Sub _QtyOrdered_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _Rev to the callback.
            ''' </summary>
            Private Shared Sub _Rev_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, String).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._Rev, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False for Rev.
            ''' </summary>
            Private Shared Function _Rev_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results, so neither a Nothing nor an empty Rev is reported here.
            ''' </summary>
            Private Shared Sub _Rev_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads IImplementation.Rev, which may be Nothing.
            ''' </summary>
            Private Shared Function _Rev_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As String
                Return d.ImplementationEntity.Rev
            End Function

            ''' <summary>
            ''' Writes v to IImplementation.Rev, including Nothing.
            ''' </summary>
            Private Shared Sub _Rev_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Rev = v
            End Sub

            ''' <summary>
            ''' Empty change hook for Rev.
            ''' </summary>
            Private Shared Sub _Rev_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _SalesEach to the callback.
            ''' </summary>
            Private Shared Sub _SalesEach_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._SalesEach, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False for SalesEach.
            ''' </summary>
            Private Shared Function _SalesEach_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results for SalesEach, whether it is Nothing or negative.
            ''' </summary>
            Private Shared Sub _SalesEach_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads the nullable value as stored, without substituting 0 for Nothing.
            ''' </summary>
            Private Shared Function _SalesEach_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Decimal?
                Return d.ImplementationEntity.SalesEach
            End Function

            ''' <summary>
            ''' Writes v as given, so clearing SalesEach stores Nothing.
            ''' </summary>
            Private Shared Sub _SalesEach_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Decimal?)
                d.ImplementationEntity.SalesEach = v
            End Sub

            ''' <summary>
            ''' Empty change hook. Nothing in the shown delegates ties a change of SalesEach to the
            ''' computed totals.
            ''' </summary>
            Private Shared Sub _SalesEach_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _LaborEach to the callback.
            ''' </summary>
            Private Shared Sub _LaborEach_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._LaborEach, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False for LaborEach.
            ''' </summary>
            Private Shared Function _LaborEach_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results for LaborEach.
            ''' </summary>
            Private Shared Sub _LaborEach_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads IImplementation.LaborEach as stored, Nothing included.
            ''' </summary>
            Private Shared Function _LaborEach_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Decimal?
                Return d.ImplementationEntity.LaborEach
            End Function

            ''' <summary>
            ''' Writes v to IImplementation.LaborEach unchanged.
            ''' </summary>
            Private Shared Sub _LaborEach_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Decimal?)
                d.ImplementationEntity.LaborEach = v
            End Sub

            ''' <summary>
            ''' Empty change hook for LaborEach.
            ''' </summary>
            Private Shared Sub _LaborEach_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _ASMEEach to the callback.
            ''' </summary>
            Private Shared Sub _ASMEEach_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityStorageProperty(Of Greensheet, Greensheet.DetailsClass, Decimal?).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._ASMEEach, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False for ASMEEach.
            ''' </summary>
            Private Shared Function _ASMEEach_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results for ASMEEach.
            ''' </summary>
            Private Shared Sub _ASMEEach_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads IImplementation.ASMEEach as stored.
            ''' </summary>
            Private Shared Function _ASMEEach_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Decimal?
                Return d.ImplementationEntity.ASMEEach
            End Function

            ''' <summary>
            ''' Writes v to IImplementation.ASMEEach unchanged.
            ''' </summary>
            Private Shared Sub _ASMEEach_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Decimal?)
                d.ImplementationEntity.ASMEEach = v
            End Sub

            ''' <summary>
            ''' Empty change hook for ASMEEach.
            ''' </summary>
            Private Shared Sub _ASMEEach_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands the computed data _MaterialCostTotal to the callback.
            ''' </summary>
            Private Shared Sub _MaterialCostTotal_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._MaterialCostTotal, sf)
            End Sub

            ''' <summary>
            ''' Adds no validation results for the computed total.
            ''' </summary>
            Private Shared Sub _MaterialCostTotal_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' result starts at Nothing, which for Decimal is 0, and is returned after
            ''' MaterialCostTotal_Compute runs on e. If that call leaves result at 0, then 0 is
            ''' returned; if it leaves 12.5, then 12.5 is returned.
            ''' </summary>
            Private Shared Function _MaterialCostTotal_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.MaterialCostTotal_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _MaterialCostEach to the callback.
            ''' </summary>
            Private Shared Sub _MaterialCostEach_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._MaterialCostEach, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for MaterialCostEach.
            ''' </summary>
            Private Shared Sub _MaterialCostEach_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Same pattern as the total: result starts at 0 and is returned after
            ''' MaterialCostEach_Compute runs on e.
            ''' </summary>
            Private Shared Function _MaterialCostEach_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.MaterialCostEach_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _SalesTotal to the callback.
            ''' </summary>
            Private Shared Sub _SalesTotal_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._SalesTotal, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for SalesTotal.
            ''' </summary>
            Private Shared Sub _SalesTotal_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Starts at 0 and returns result after SalesTotal_Compute runs on e.
            ''' </summary>
            Private Shared Function _SalesTotal_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.SalesTotal_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _LaborTotal to the callback.
            ''' </summary>
            Private Shared Sub _LaborTotal_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._LaborTotal, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for LaborTotal.
            ''' </summary>
            Private Shared Sub _LaborTotal_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Starts at 0 and returns result after LaborTotal_Compute runs on e.
            ''' </summary>
            Private Shared Function _LaborTotal_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.LaborTotal_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _ExpenseTotal to the callback.
            ''' </summary>
            Private Shared Sub _ExpenseTotal_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._ExpenseTotal, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for ExpenseTotal.
            ''' </summary>
            Private Shared Sub _ExpenseTotal_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Starts at 0 and returns result after ExpenseTotal_Compute runs on e.
            ''' </summary>
            Private Shared Function _ExpenseTotal_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.ExpenseTotal_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _Factor to the callback.
            ''' </summary>
            Private Shared Sub _Factor_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._Factor, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for Factor.
            ''' </summary>
            Private Shared Sub _Factor_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Starts at 0 and returns result after Factor_Compute runs on e. No bound on the value
            ''' is applied here.
            ''' </summary>
            Private Shared Function _Factor_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.Factor_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _ExpenseEach to the callback.
            ''' </summary>
            Private Shared Sub _ExpenseEach_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, Decimal).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._ExpenseEach, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for ExpenseEach.
            ''' </summary>
            Private Shared Sub _ExpenseEach_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Starts at 0 and returns result after ExpenseEach_Compute runs on e.
            ''' </summary>
            Private Shared Function _ExpenseEach_ComputeValue(ByVal e As Greensheet) As Decimal
                Dim result As Decimal = Nothing
                e.ExpenseEach_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands _SummaryGS to the callback.
            ''' </summary>
            Private Shared Sub _SummaryGS_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityComputedProperty(Of Greensheet, Greensheet.DetailsClass, String).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._SummaryGS, sf)
            End Sub

            ''' <summary>
            ''' Adds no results for SummaryGS.
            ''' </summary>
            Private Shared Sub _SummaryGS_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' For String, Nothing is a null reference, so a compute method that assigns nothing
            ''' yields Nothing rather than an empty string.
            ''' </summary>
            Private Shared Function _SummaryGS_ComputeValue(ByVal e As Greensheet) As String
                Dim result As String = Nothing
                e.SummaryGS_Compute(result)
                Return result
            End Function

            ''' <summary>
            ''' Hands the reference data _Order to the callback.
            ''' </summary>
            Private Shared Sub _Order_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Order).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._Order, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False, so the Order link is never read-only through this check.
            ''' </summary>
            Private Shared Function _Order_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results, so a Greensheet with no Order is not reported here.
            ''' </summary>
            Private Shared Sub _Order_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the raw implementation-level reference held in IImplementation.Order, not an
            ''' Order entity.
            ''' </summary>
            Private Shared Function _Order_GetCoreImplementationValue(ByVal d As Greensheet.DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.Order
            End Function

            ''' <summary>
            ''' Turns the stored implementation reference into the Order entity, using the Order
            ''' entry, the _Order data and Order.DetailsClass as the target details type.
            ''' </summary>
            Private Shared Function _Order_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Order
                Return d.GetImplementationValue(Of Order, Order.DetailsClass)(Greensheet.DetailsClass.PropertySetProperties.Order, d._Order)
            End Function

            ''' <summary>
            ''' The lambda lets SetImplementationValue write the raw reference ev into
            ''' IImplementation.Order without knowing which property it is. The same helper serves
            ''' DrawingNumber with a different lambda.
            ''' </summary>
            Private Shared Sub _Order_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Order)
                d.SetImplementationValue(Of Order, Order.DetailsClass)(Greensheet.DetailsClass.PropertySetProperties.Order, d._Order, Sub(i As Greensheet.DetailsClass.IImplementation, ev As IEntityImplementation) i.Order = ev, v)
            End Sub

            ''' <summary>
            ''' Re-reads the Order navigation through its entry and the _Order data.
            ''' </summary>
            Private Shared Sub _Order_Refresh(ByVal d As Greensheet.DetailsClass)
                d.RefreshNavigationProperty(Of Order)(Greensheet.DetailsClass.PropertySetProperties.Order, d._Order)
            End Sub

            ''' <summary>
            ''' Empty change hook for Order.
            ''' </summary>
            Private Shared Sub _Order_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands _DrawingNumber to the callback.
            ''' </summary>
            Private Shared Sub _DrawingNumber_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityReferenceProperty(Of Greensheet, Greensheet.DetailsClass, Drawing).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._DrawingNumber, sf)
            End Sub

            ''' <summary>
            ''' Returns the default False for DrawingNumber.
            ''' </summary>
            Private Shared Function _DrawingNumber_ComputeIsReadOnly(ByVal e As Greensheet) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            ''' <summary>
            ''' Adds no results, so a missing Drawing is not reported here.
            ''' </summary>
            Private Shared Sub _DrawingNumber_Validate(ByVal e As Greensheet, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the raw reference from IImplementation.DrawingNumber.
            ''' </summary>
            Private Shared Function _DrawingNumber_GetCoreImplementationValue(ByVal d As Greensheet.DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.DrawingNumber
            End Function

            ''' <summary>
            ''' Turns the stored reference into a Drawing entity through Drawing.DetailsClass.
            ''' </summary>
            Private Shared Function _DrawingNumber_GetImplementationValue(ByVal d As Greensheet.DetailsClass) As Drawing
                Return d.GetImplementationValue(Of Drawing, Drawing.DetailsClass)(Greensheet.DetailsClass.PropertySetProperties.DrawingNumber, d._DrawingNumber)
            End Function

            ''' <summary>
            ''' Its lambda writes ev into IImplementation.DrawingNumber; otherwise it follows the
            ''' same path as _Order_SetImplementationValue.
            ''' </summary>
            Private Shared Sub _DrawingNumber_SetImplementationValue(ByVal d As Greensheet.DetailsClass, ByVal v As Drawing)
                d.SetImplementationValue(Of Drawing, Drawing.DetailsClass)(Greensheet.DetailsClass.PropertySetProperties.DrawingNumber, d._DrawingNumber, Sub(i As Greensheet.DetailsClass.IImplementation, ev As IEntityImplementation) i.DrawingNumber = ev, v)
            End Sub

            ''' <summary>
            ''' Re-reads the DrawingNumber navigation through its entry and data.
            ''' </summary>
            Private Shared Sub _DrawingNumber_Refresh(ByVal d As Greensheet.DetailsClass)
                d.RefreshNavigationProperty(Of Drawing)(Greensheet.DetailsClass.PropertySetProperties.DrawingNumber, d._DrawingNumber)
            End Sub

            ''' <summary>
            ''' Empty change hook for DrawingNumber.
            ''' </summary>
            Private Shared Sub _DrawingNumber_OnValueChanged(ByVal e As Greensheet)
            End Sub

            ''' <summary>
            ''' Hands the collection data _GreensheetDetails to the callback.
            ''' </summary>
            Private Shared Sub _GreensheetDetails_Stub(ByVal c As DetailsCallback(Of Greensheet.DetailsClass, EntityCollectionProperty(Of Greensheet, Greensheet.DetailsClass, GreensheetDetails).Data), ByVal d As Greensheet.DetailsClass, ByVal sf As Object)
                c(d, d._GreensheetDetails, sf)
            End Sub

            ''' <summary>
            ''' Calls GetReferencedEntities on d viewed as the base EntityDetails type, passing the
            ''' collection entry and data, and yields typed GreensheetDetails entities.
            ''' </summary>
            Private Shared Function _GreensheetDetails_GetReferencedEntities(ByVal d As Greensheet.DetailsClass) As IEnumerable(Of GreensheetDetails)
                Return DirectCast(d, EntityDetails(Of Greensheet, Greensheet.DetailsClass)).GetReferencedEntities(Of GreensheetDetails, GreensheetDetails.DetailsClass)(Greensheet.DetailsClass.PropertySetProperties.GreensheetDetails, d._GreensheetDetails)
            End Function

            ''' <summary>
            ''' Returns the implementation's non-generic IEnumerable unchanged; the typed sequence
            ''' comes from _GreensheetDetails_GetReferencedEntities instead.
            ''' </summary>
            Private Shared Function _GreensheetDetails_GetEntityCollection(ByVal d As Greensheet.DetailsClass) As IEnumerable
                Return d.ImplementationEntity.GreensheetDetails
            End Function

        End Class

        ''' <summary>
        ''' Contract the backing entity must meet, with one member per stored or navigation
        ''' property. No computed property appears here, so those values exist only through their
        ''' compute delegates, and references are typed IEntityImplementation rather than Order or
        ''' Drawing.
        ''' </summary>
        Public Interface IImplementation
            Inherits IEntityImplementation

            ''' <summary>
            ''' Read and written only by the DateEntered delegates in the shown code.
            ''' </summary>
            Property DateEntered As Date

            ''' <summary>
            ''' Integer, matching the QtyOrdered entry and entity property.
            ''' </summary>
            Property QtyOrdered As Integer

            ''' <summary>
            ''' Backing value for Rev, which may be Nothing.
            ''' </summary>
            Property Rev As String

            ''' <summary>
            ''' Nullable, so the backing entity must be able to hold an empty SalesEach.
            ''' </summary>
            Property SalesEach As Decimal?

            ''' <summary>
            ''' Nullable backing value for LaborEach.
            ''' </summary>
            Property LaborEach As Decimal?

            ''' <summary>
            ''' Nullable backing value for ASMEEach.
            ''' </summary>
            Property ASMEEach As Decimal?

            ''' <summary>
            ''' Raw reference. The Order delegates convert between it and the Order entity, and the
            ''' SetImplementationValue lambda assigns it.
            ''' </summary>
            Property Order As IEntityImplementation

            ''' <summary>
            ''' Raw reference behind the DrawingNumber navigation, converted to and from Drawing by
            ''' its delegates.
            ''' </summary>
            Property DrawingNumber As IEntityImplementation

            ''' <summary>
            ''' Read-only non-generic enumerable. Only _GreensheetDetails_GetEntityCollection reads
            ''' it in the shown code, and it has no setter here.
            ''' </summary>
            ReadOnly Property GreensheetDetails As IEnumerable
        End Interface

        #End Region

    End Class

End Class

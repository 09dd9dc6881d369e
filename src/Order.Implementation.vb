Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

<GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
Partial Public Class Order
    Inherits EntityObject(Of Order, Order.DetailsClass)

    #Region "Constructors"

    ''' <summary>
    ''' Builds an order with no entity set by passing Nothing to the constructor below.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New()
        Me.New(DirectCast(Nothing, EntitySet(Of Order)))
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Sub New(ByVal entitySet As EntitySet(Of Order))
        ' The base EntityObject gets the set first, as Visual Basic requires; Initialize then runs
        ' for this order with Order.DetailsClass, whose shared entries describe every property.
        MyBase.New(entitySet)
        EntityDetails(Of Order, Order.DetailsClass).Initialize(Me)
    End Sub

    #End Region

#Region "Entity Properties"

    ''' <summary>
    ''' Every property here is a thin pass-through: GetValue and SetValue look up the shared entry
    ''' and run its callbacks, which read and write the order's implementation object.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property WorkOrder As String
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of String)(Me, Order.DetailsClass.PropertySetProperties.WorkOrder)
        End Get
        Set
            ' Example: Program assigns "WO-1001"; SetValue runs _WorkOrder_SetImplementationValue,
            ' which stores it on the implementation object, and the getter reads it back the same
            ' way.
            EntityDetails(Of Order, Order.DetailsClass).SetValue(Of String)(Me, Order.DetailsClass.PropertySetProperties.WorkOrder, value)
        End Set
    End Property

    ''' <summary>
    ''' OrderDate is a non-nullable Date, so an order always holds some date; Program's ship dates
    ''' are computed from it with AddDays.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property OrderDate As Date
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Date)(Me, Order.DetailsClass.PropertySetProperties.OrderDate)
        End Get
        Set
            EntityDetails(Of Order, Order.DetailsClass).SetValue(Of Date)(Me, Order.DetailsClass.PropertySetProperties.OrderDate, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so an order can have no ship date; the entry's validation callback hands any value
    ''' to the order's ShipDate_Validate.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property ShipDate As Date?
        Get
            ' Through the entry this returns whatever _ShipDate_GetImplementationValue reads,
            ' Nothing included.
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Date?)(Me, Order.DetailsClass.PropertySetProperties.ShipDate)
        End Get
        Set
            EntityDetails(Of Order, Order.DetailsClass).SetValue(Of Date?)(Me, Order.DetailsClass.PropertySetProperties.ShipDate, value)
        End Set
    End Property

    ''' <summary>
    ''' Computed, read-only and Nullable, produced by OrderedDate_Compute; it reads empty when that
    ''' method leaves its result unset.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property OrderedDate As Date?
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Date?)(Me, Order.DetailsClass.PropertySetProperties.OrderedDate)
        End Get
    End Property

    ''' <summary>
    ''' Computed Decimal with no setter; if OrderTotalCost_Compute leaves its result untouched, the
    ''' property reads 0.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property OrderTotalCost As Decimal
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Decimal)(Me, Order.DetailsClass.PropertySetProperties.OrderTotalCost)
        End Get
    End Property

    ''' <summary>
    ''' Same shape as OrderTotalCost but filled by OrderTotalSales_Compute, and also 0 when nothing
    ''' is computed.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public ReadOnly Property OrderTotalSales As Decimal
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Decimal)(Me, Order.DetailsClass.PropertySetProperties.OrderTotalSales)
        End Get
    End Property

    ''' <summary>
    ''' Setting the customer reaches Implementation.Order's setter through the entry, which moves
    ''' this order between customers' Order lists.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public Property Customer As Customer
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Customer)(Me, Order.DetailsClass.PropertySetProperties.Customer)
        End Get
        Set
            EntityDetails(Of Order, Order.DetailsClass).SetValue(Of Customer)(Me, Order.DetailsClass.PropertySetProperties.Customer, value)
        End Set
    End Property

#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' Read from the stored Greensheets list, which greensheet objects fill when their Order
    ''' reference points here.
    ''' </summary>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property Greensheets As EntityCollection(Of Greensheet)
        Get
            Return EntityDetails(Of Order, Order.DetailsClass).GetValue(Of Greensheet)(Me, Order.DetailsClass.PropertySetProperties.Greensheets)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Per-order state plus shared entries telling the base EntityDetails how to create an order
    ''' and how to handle each of its eight properties.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of Order, Order.DetailsClass, Order.DetailsClass.IImplementation, Order.DetailsClass.PropertySet, EntityCommandSet(Of Order, Order.DetailsClass), EntityMethodSet(Of Order, Order.DetailsClass))

        #Region "Property CreateNew and Validate Methods"

        ''' <summary>
        ''' Factory stored in __OrderEntry; it ties the new order to the given set.
        ''' </summary>
        Private Shared Function __Order_CreateNew(ByVal es As EntitySet(Of Order)) As Order
            Return New Order(es)
        End Function

        ''' <summary>
        ''' Empty: creating an order sets no starting values here, so OrderDate keeps the default
        ''' Date until it is assigned.
        ''' </summary>
        Private Shared Sub __Order_Created(ByVal e As Order)
        End Sub

        ''' <summary>
        ''' AllowSaveWithErrors is never assigned, so this always returns False.
        ''' </summary>
        Private Shared Function __Order_AllowSaveWithErrors(ByVal e As Order) As Boolean
            Dim AllowSaveWithErrors As Boolean
            Return AllowSaveWithErrors
        End Function

        #End Region

        #Region "Instance and Shared Details Instances"

        ''' <summary>
        ''' Registers the order's three entity-level callbacks once for the type.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __OrderEntry As EntityDetails(Of Order, Order.DetailsClass).Entry = _
            New EntityDetails(Of Order, Order.DetailsClass).Entry(AddressOf __Order_CreateNew, AddressOf __Order_Created, AddressOf __Order_AllowSaveWithErrors)

        #End Region

        #Region "Collection Properties"

        ''' <summary>
        ''' Private per-instance state for WorkOrder, handed out only by _WorkOrder_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _WorkOrder As EntityStorageProperty(Of Order, Order.DetailsClass, String).Data

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _OrderDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date).Data

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ShipDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date?).Data

        ''' <summary>
        ''' The three computed properties keep only per-instance state here; their values come from
        ''' the compute callbacks below.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _OrderedDate As EntityComputedProperty(Of Order, Order.DetailsClass, Date?).Data

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _OrderTotalCost As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Data

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _OrderTotalSales As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Data

        ''' <summary>
        ''' Reference state for Customer, passed to the base get, set and refresh helpers.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Customer As EntityReferenceProperty(Of Order, Order.DetailsClass, Customer).Data

        ''' <summary>
        ''' Collection state for Greensheets, passed to GetReferencedEntities.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Greensheets As EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet).Data

        #End Region

        #Region "Instance and Shared Details Class Constructors"

        ''' <summary>
        ''' Reading WorkOrder forces PropertySetProperties to run its shared initializers, so all
        ''' eight entries exist before any order uses them.
        ''' </summary>
        Shared Sub New()
            Dim initializeEntry As EntityStorageProperty(Of Order, Order.DetailsClass, String).Entry = Order.DetailsClass.PropertySetProperties.WorkOrder
        End Sub

        #End Region

        #Region "Properties"

        ''' <summary>
        ''' Commands, Methods and Properties return the base values unchanged, narrowed to
        ''' Order-specific types so callers need no cast.
        ''' </summary>
        Public Overloads ReadOnly Property Commands As EntityCommandSet(Of Order, Order.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        Public Overloads ReadOnly Property Methods As EntityMethodSet(Of Order, Order.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        Public Overloads ReadOnly Property Properties As Order.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        #End Region

        #Region "PropertySet"

        ''' <summary>
        ''' Typed views of the base property set; each getter looks up the item keyed by the
        ''' matching shared entry.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of Order, Order.DetailsClass)

            Public Shadows ReadOnly Property WorkOrder As EntityStorageProperty(Of Order, Order.DetailsClass, String)
                Get
                    ' TryCast returns Nothing, not an exception, when the item found is of another
                    ' type.
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.WorkOrder), EntityStorageProperty(Of Order, Order.DetailsClass, String))
                End Get
            End Property

            Public Shadows ReadOnly Property OrderDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.OrderDate), EntityStorageProperty(Of Order, Order.DetailsClass, Date))
                End Get
            End Property

            Public Shadows ReadOnly Property ShipDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date?)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.ShipDate), EntityStorageProperty(Of Order, Order.DetailsClass, Date?))
                End Get
            End Property

            ''' <summary>
            ''' Computed items come back as EntityComputedProperty, matching how their entries are
            ''' built below.
            ''' </summary>
            Public Shadows ReadOnly Property OrderedDate As EntityComputedProperty(Of Order, Order.DetailsClass, Date?)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.OrderedDate), EntityComputedProperty(Of Order, Order.DetailsClass, Date?))
                End Get
            End Property

            Public Shadows ReadOnly Property OrderTotalCost As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.OrderTotalCost), EntityComputedProperty(Of Order, Order.DetailsClass, Decimal))
                End Get
            End Property

            Public Shadows ReadOnly Property OrderTotalSales As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.OrderTotalSales), EntityComputedProperty(Of Order, Order.DetailsClass, Decimal))
                End Get
            End Property

            Public Shadows ReadOnly Property Customer As EntityReferenceProperty(Of Order, Order.DetailsClass, Customer)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.Customer), EntityReferenceProperty(Of Order, Order.DetailsClass, Customer))
                End Get
            End Property

            Public Shadows ReadOnly Property Greensheets As EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet)
                Get
                    Return TryCast(MyBase.GetItem(Order.DetailsClass.PropertySetProperties.Greensheets), EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Each property's shared entry, built once from its name and static callbacks; GetValue,
        ''' SetValue and the PropertySet getters all use these objects as keys.
        ''' </summary>
        <GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
        <DebuggerNonUserCode>
        <EditorBrowsable(EditorBrowsableState.Never)>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' Storage entry callbacks, in order: stub, read-only test, validation, getter, setter
            ''' and change handler.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly WorkOrder As EntityStorageProperty(Of Order, Order.DetailsClass, String).Entry =
                New EntityStorageProperty(Of Order, Order.DetailsClass, String).Entry("WorkOrder",
                    AddressOf _WorkOrder_Stub,
                    AddressOf _WorkOrder_ComputeIsReadOnly,
                    AddressOf _WorkOrder_Validate,
                    AddressOf _WorkOrder_GetImplementationValue,
                    AddressOf _WorkOrder_SetImplementationValue,
                    AddressOf _WorkOrder_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly OrderDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date).Entry =
                New EntityStorageProperty(Of Order, Order.DetailsClass, Date).Entry("OrderDate",
                    AddressOf _OrderDate_Stub,
                    AddressOf _OrderDate_ComputeIsReadOnly,
                    AddressOf _OrderDate_Validate,
                    AddressOf _OrderDate_GetImplementationValue,
                    AddressOf _OrderDate_SetImplementationValue,
                    AddressOf _OrderDate_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ShipDate As EntityStorageProperty(Of Order, Order.DetailsClass, Date?).Entry =
                New EntityStorageProperty(Of Order, Order.DetailsClass, Date?).Entry("ShipDate",
                    AddressOf _ShipDate_Stub,
                    AddressOf _ShipDate_ComputeIsReadOnly,
                    AddressOf _ShipDate_Validate,
                    AddressOf _ShipDate_GetImplementationValue,
                    AddressOf _ShipDate_SetImplementationValue,
                    AddressOf _ShipDate_OnValueChanged)

            ''' <summary>
            ''' Computed entries take just a stub, a validation callback and a compute callback.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly OrderedDate As EntityComputedProperty(Of Order, Order.DetailsClass, Date?).Entry =
                New EntityComputedProperty(Of Order, Order.DetailsClass, Date?).Entry("OrderedDate",
                    AddressOf _OrderedDate_Stub,
                    AddressOf _OrderedDate_Validate,
                    AddressOf _OrderedDate_ComputeValue)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly OrderTotalCost As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Entry("OrderTotalCost",
                    AddressOf _OrderTotalCost_Stub,
                    AddressOf _OrderTotalCost_Validate,
                    AddressOf _OrderTotalCost_ComputeValue)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly OrderTotalSales As EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Entry =
                New EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Entry("OrderTotalSales",
                    AddressOf _OrderTotalSales_Stub,
                    AddressOf _OrderTotalSales_Validate,
                    AddressOf _OrderTotalSales_ComputeValue)

            ''' <summary>
            ''' The reference entry adds a core getter for the raw stored object and a refresh
            ''' callback.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Customer As EntityReferenceProperty(Of Order, Order.DetailsClass, Customer).Entry =
                New EntityReferenceProperty(Of Order, Order.DetailsClass, Customer).Entry("Customer",
                    AddressOf _Customer_Stub,
                    AddressOf _Customer_ComputeIsReadOnly,
                    AddressOf _Customer_Validate,
                    AddressOf _Customer_GetCoreImplementationValue,
                    AddressOf _Customer_GetImplementationValue,
                    AddressOf _Customer_SetImplementationValue,
                    AddressOf _Customer_Refresh,
                    AddressOf _Customer_OnValueChanged)

            ''' <summary>
            ''' The collection entry needs a stub, a callback that lists linked entities and one
            ''' returning the raw list.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Greensheets As EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet).Entry =
                New EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet).Entry("Greensheets",
                    AddressOf _Greensheets_Stub,
                    AddressOf _Greensheets_GetReferencedEntities,
                    AddressOf _Greensheets_GetEntityCollection)

            Private Shared Sub _WorkOrder_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityStorageProperty(Of Order, Order.DetailsClass, String).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                ' Hands the callback this order's _WorkOrder with sf; shared code reaches
                ' per-instance state only through stubs like this one.
                c(d, d._WorkOrder, sf)
            End Sub

            ''' <summary>
            ''' Returns False, since IsReadOnly is never set, so this rule never locks WorkOrder.
            ''' </summary>
            Private Shared Function _WorkOrder_ComputeIsReadOnly(ByVal e As Order) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            Private Shared Sub _WorkOrder_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _WorkOrder_GetImplementationValue(ByVal d As Order.DetailsClass) As String
                ' WorkOrder is kept on the implementation object, such as an Implementation.Order
                ' auto-property, not in this details class.
                Return d.ImplementationEntity.WorkOrder
            End Function

            Private Shared Sub _WorkOrder_SetImplementationValue(ByVal d As Order.DetailsClass, ByVal v As String)
                d.ImplementationEntity.WorkOrder = v
            End Sub

            ''' <summary>
            ''' Empty, so a WorkOrder change sets off nothing further here.
            ''' </summary>
            Private Shared Sub _WorkOrder_OnValueChanged(ByVal e As Order)
            End Sub

            Private Shared Sub _OrderDate_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityStorageProperty(Of Order, Order.DetailsClass, Date).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                c(d, d._OrderDate, sf)
            End Sub

            ''' <summary>
            ''' Also always False, so this rule leaves OrderDate editable.
            ''' </summary>
            Private Shared Function _OrderDate_ComputeIsReadOnly(ByVal e As Order) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            Private Shared Sub _OrderDate_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _OrderDate_GetImplementationValue(ByVal d As Order.DetailsClass) As Date
                Return d.ImplementationEntity.OrderDate
            End Function

            Private Shared Sub _OrderDate_SetImplementationValue(ByVal d As Order.DetailsClass, ByVal v As Date)
                d.ImplementationEntity.OrderDate = v
            End Sub

            Private Shared Sub _OrderDate_OnValueChanged(ByVal e As Order)
            End Sub

            Private Shared Sub _ShipDate_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityStorageProperty(Of Order, Order.DetailsClass, Date?).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                ' Passes _ShipDate, the Date? state, so the callback's type argument has to name
                ' Date? as well.
                c(d, d._ShipDate, sf)
            End Sub

            Private Shared Function _ShipDate_ComputeIsReadOnly(ByVal e As Order) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            Private Shared Sub _ShipDate_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
                ' The only validation callback in this class that does any work: it forwards to
                ' the order's ShipDate_Validate with the builder r, where that method can add
                ' results. Program's first save, with a ship date one day before OrderDate, goes
                ' through this path.
                e.ShipDate_Validate(r)
            End Sub

            Private Shared Function _ShipDate_GetImplementationValue(ByVal d As Order.DetailsClass) As Date?
                ' A missing ship date comes back as a Date? with no value, not as the default
                ' Date.
                Return d.ImplementationEntity.ShipDate
            End Function

            Private Shared Sub _ShipDate_SetImplementationValue(ByVal d As Order.DetailsClass, ByVal v As Date?)
                ' Assigning Nothing clears the ship date on the implementation object, and a later
                ' read returns it empty.
                d.ImplementationEntity.ShipDate = v
            End Sub

            Private Shared Sub _ShipDate_OnValueChanged(ByVal e As Order)
            End Sub

            Private Shared Sub _OrderedDate_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityComputedProperty(Of Order, Order.DetailsClass, Date?).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                c(d, d._OrderedDate, sf)
            End Sub

            ''' <summary>
            ''' Empty: the computed OrderedDate has no validation rule.
            ''' </summary>
            Private Shared Sub _OrderedDate_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _OrderedDate_ComputeValue(ByVal e As Order) As Date?
                Dim result As Date? = Nothing
                ' result starts with no value; whatever OrderedDate_Compute leaves in it is
                ' returned, so OrderedDate reads empty when the call leaves it untouched.
                e.OrderedDate_Compute(result)
                Return result
            End Function

            Private Shared Sub _OrderTotalCost_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                ' Stubs for computed properties pass the computed state field, not a stored value.
                c(d, d._OrderTotalCost, sf)
            End Sub

            Private Shared Sub _OrderTotalCost_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _OrderTotalCost_ComputeValue(ByVal e As Order) As Decimal
                ' Decimal = Nothing means 0D in Visual Basic, so if OrderTotalCost_Compute sets
                ' nothing the cost reads 0, and if it sets 12.50 the property reads 12.50.
                Dim result As Decimal = Nothing
                e.OrderTotalCost_Compute(result)
                Return result
            End Function

            Private Shared Sub _OrderTotalSales_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityComputedProperty(Of Order, Order.DetailsClass, Decimal).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                c(d, d._OrderTotalSales, sf)
            End Sub

            Private Shared Sub _OrderTotalSales_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _OrderTotalSales_ComputeValue(ByVal e As Order) As Decimal
                Dim result As Decimal = Nothing
                ' Same pattern as the cost: starts at 0D and returns whatever
                ' OrderTotalSales_Compute leaves in result.
                e.OrderTotalSales_Compute(result)
                Return result
            End Function

            Private Shared Sub _Customer_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityReferenceProperty(Of Order, Order.DetailsClass, Customer).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                ' Passes this order's _Customer reference state to the callback with sf.
                c(d, d._Customer, sf)
            End Sub

            Private Shared Function _Customer_ComputeIsReadOnly(ByVal e As Order) As Boolean
                Dim IsReadOnly As Boolean
                Return IsReadOnly
            End Function

            Private Shared Sub _Customer_Validate(ByVal e As Order, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _Customer_GetCoreImplementationValue(ByVal d As Order.DetailsClass) As IEntityImplementation
                ' Returns the raw stored customer object as IEntityImplementation;
                ' Implementation.Order keeps it in its typed _customer field.
                Return d.ImplementationEntity.Customer
            End Function

            Private Shared Function _Customer_GetImplementationValue(ByVal d As Order.DetailsClass) As Customer
                ' Maps the stored object back to a Customer entity through the base helper, using
                ' _Customer as the reference state.
                Return d.GetImplementationValue(Of Customer, Customer.DetailsClass)(Order.DetailsClass.PropertySetProperties.Customer, d._Customer)
            End Function

            Private Shared Sub _Customer_SetImplementationValue(ByVal d As Order.DetailsClass, ByVal v As Customer)
                ' The lambda writes i.Customer; on an Implementation.Order that setter calls
                ' Repoint, so reassigning from customer A to B drops the order from A's Order list
                ' and adds it to B's in one step.
                d.SetImplementationValue(Of Customer, Customer.DetailsClass)(Order.DetailsClass.PropertySetProperties.Customer, d._Customer, Sub(i As Order.DetailsClass.IImplementation, ev As IEntityImplementation) i.Customer = ev, v)
            End Sub

            Private Shared Sub _Customer_Refresh(ByVal d As Order.DetailsClass)
                ' Refreshes the Customer link through the base RefreshNavigationProperty with the
                ' same entry and state.
                d.RefreshNavigationProperty(Of Customer)(Order.DetailsClass.PropertySetProperties.Customer, d._Customer)
            End Sub

            ''' <summary>
            ''' Empty, so changing the customer runs no logic here beyond the list bookkeeping in
            ''' Implementation.Order.
            ''' </summary>
            Private Shared Sub _Customer_OnValueChanged(ByVal e As Order)
            End Sub

            Private Shared Sub _Greensheets_Stub(ByVal c As DetailsCallback(Of Order.DetailsClass, EntityCollectionProperty(Of Order, Order.DetailsClass, Greensheet).Data), ByVal d As Order.DetailsClass, ByVal sf As Object)
                ' Hands over _Greensheets so the base collection code can keep its state for this
                ' order.
                c(d, d._Greensheets, sf)
            End Sub

            Private Shared Function _Greensheets_GetReferencedEntities(ByVal d As Order.DetailsClass) As IEnumerable(Of Greensheet)
                ' Lists this order's Greensheet entities through the base GetReferencedEntities,
                ' keyed by the Greensheets entry and _Greensheets.
                Return DirectCast(d, EntityDetails(Of Order, Order.DetailsClass)).GetReferencedEntities(Of Greensheet, Greensheet.DetailsClass)(Order.DetailsClass.PropertySetProperties.Greensheets, d._Greensheets)
            End Function

            Private Shared Function _Greensheets_GetEntityCollection(ByVal d As Order.DetailsClass) As IEnumerable
                ' Returns the stored list itself; Repoint, run by Implementation.Greensheet's
                ' Order setter, adds and removes its items.
                Return d.ImplementationEntity.Greensheets
            End Function

        End Class

        ''' <summary>
        ''' What a stored order object must provide; Implementation.Order meets it, with links typed
        ''' as IEntityImplementation and lists as IEnumerable.
        ''' </summary>
        Public Interface IImplementation
            Inherits IEntityImplementation

            Property WorkOrder As String

            Property OrderDate As Date

            ''' <summary>
            ''' Nullable here too, so an order can be stored with no ship date.
            ''' </summary>
            Property ShipDate As Date?

            ''' <summary>
            ''' The raw customer object; _Customer_GetImplementationValue turns it back into the
            ''' entity.
            ''' </summary>
            Property Customer As IEntityImplementation

            ''' <summary>
            ''' Read-only, so the list cannot be swapped through this interface; only its contents
            ''' change as greensheets point to this order.
            ''' </summary>
            ReadOnly Property Greensheets As IEnumerable
        End Interface

        #End Region

    End Class

End Class

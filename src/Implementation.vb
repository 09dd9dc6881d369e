Imports Microsoft.LightSwitch.Internal

' The objects that hold each entity's stored values. A reference's setter keeps the other
' end's list in step, so every collection lists exactly the entities that point at it.
Namespace Implementation

    ''' <summary>
    ''' Shared by every reference setter in this namespace to keep both ends of a parent-child link
    ''' in step.
    ''' </summary>
    Friend Module Relationships
        ''' <summary>
        ''' Takes the child out of its old parent's list and puts it in the new parent's.
        ''' </summary>
        Friend Function Repoint(Of TParent As Class)(oldParent As TParent, newParent As IEntityImplementation, child As IEntityImplementation, children As Func(Of TParent, IEnumerable)) As TParent
            ' The children selector picks which list on the parent holds this kind of child; the
            ' cast to IList is needed because the properties expose only IEnumerable, and each is
            ' created as a List. If the child is missing from the old list, Remove does nothing.
            If oldParent IsNot Nothing Then DirectCast(children(oldParent), IList).Remove(child)
            ' newParent must be a TParent or DirectCast throws. Example: an order moved from
            ' customer A to customer B drops out of A.Order and is added at the end of B.Order;
            ' setting the same parent again removes and re-adds it, so it still appears once.
            If newParent IsNot Nothing Then DirectCast(children(DirectCast(newParent, TParent)), IList).Add(child)
            ' Returned so the caller can store it in its typed field; Nothing comes back as
            ' Nothing, which leaves the child with no parent.
            Return DirectCast(newParent, TParent)
        End Function
    End Module

    ''' <summary>
    ''' Stored values for a customer; Order and Drawings start empty and are filled by Repoint from
    ''' order and drawing objects.
    ''' </summary>
    Public Class Customer
        Implements LightSwitchApplication.Customer.DetailsClass.IImplementation

        Public Property Id As Integer Implements LightSwitchApplication.Customer.DetailsClass.IImplementation.Id
        Public Property CustomerName As String Implements LightSwitchApplication.Customer.DetailsClass.IImplementation.CustomerName
        Public Property RowVersion As Byte() Implements LightSwitchApplication.Customer.DetailsClass.IImplementation.RowVersion
        ''' <summary>
        ''' Created once per object and never replaced, so the list Repoint edits is the same one
        ''' every caller of Order gets.
        ''' </summary>
        Public ReadOnly Property Order As IEnumerable = New List(Of Order) Implements LightSwitchApplication.Customer.DetailsClass.IImplementation.Order
        Public ReadOnly Property Drawings As IEnumerable = New List(Of Drawing) Implements LightSwitchApplication.Customer.DetailsClass.IImplementation.Drawings
    End Class

    Public Class Order
        Implements LightSwitchApplication.Order.DetailsClass.IImplementation

        ''' <summary>
        ''' Typed copy of the link; the property below exposes it as IEntityImplementation for the
        ''' interface.
        ''' </summary>
        Private _customer As Customer

        Public Property WorkOrder As String Implements LightSwitchApplication.Order.DetailsClass.IImplementation.WorkOrder
        Public Property OrderDate As Date Implements LightSwitchApplication.Order.DetailsClass.IImplementation.OrderDate
        Public Property ShipDate As Date? Implements LightSwitchApplication.Order.DetailsClass.IImplementation.ShipDate
        Public ReadOnly Property Greensheets As IEnumerable = New List(Of Greensheet) Implements LightSwitchApplication.Order.DetailsClass.IImplementation.Greensheets

        ''' <summary>
        ''' Example: assigning customer X while _customer is Nothing skips the removal, adds this
        ''' order to X.Order and stores X; assigning Nothing later removes it from X.Order and
        ''' clears the field.
        ''' </summary>
        Public Property Customer As IEntityImplementation Implements LightSwitchApplication.Order.DetailsClass.IImplementation.Customer
            Get
                Return _customer
            End Get
            Set(value As IEntityImplementation)
                _customer = Repoint(_customer, value, Me, Function(c) c.Order)
            End Set
        End Property
    End Class

    Public Class Drawing
        Implements LightSwitchApplication.Drawing.DetailsClass.IImplementation

        Private _customer As Customer

        Public Property DrawingNumber As String Implements LightSwitchApplication.Drawing.DetailsClass.IImplementation.DrawingNumber
        Public Property ToDelete As Boolean Implements LightSwitchApplication.Drawing.DetailsClass.IImplementation.ToDelete
        ''' <summary>
        ''' Filled and emptied by greensheet objects as their DrawingNumber reference points here or
        ''' moves away.
        ''' </summary>
        Public ReadOnly Property Greensheet As IEnumerable = New List(Of Greensheet) Implements LightSwitchApplication.Drawing.DetailsClass.IImplementation.Greensheet

        Public Property Customer As IEntityImplementation Implements LightSwitchApplication.Drawing.DetailsClass.IImplementation.Customer
            Get
                Return _customer
            End Get
            Set(value As IEntityImplementation)
                ' Same bookkeeping against the customer's Drawings list, so a customer lists both
                ' its orders and its drawings.
                _customer = Repoint(_customer, value, Me, Function(c) c.Drawings)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A greensheet has two parents, an order and a drawing, each tracked in its own field and kept
    ''' in step with its own parent list.
    ''' </summary>
    Public Class Greensheet
        Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation

        Private _order As Order
        Private _drawingNumber As Drawing

        Public Property DateEntered As Date Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.DateEntered
        Public Property QtyOrdered As Integer Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.QtyOrdered
        Public Property Rev As String Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.Rev
        Public Property SalesEach As Decimal? Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.SalesEach
        Public Property LaborEach As Decimal? Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.LaborEach
        Public Property ASMEEach As Decimal? Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.ASMEEach
        Public ReadOnly Property GreensheetDetails As IEnumerable = New List(Of GreensheetDetails) Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.GreensheetDetails

        Public Property Order As IEntityImplementation Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.Order
            Get
                Return _order
            End Get
            Set(value As IEntityImplementation)
                _order = Repoint(_order, value, Me, Function(o) o.Greensheets)
            End Set
        End Property

        ''' <summary>
        ''' This property holds the link to a Drawing; the setter keeps that drawing's Greensheet
        ''' list in step.
        ''' </summary>
        Public Property DrawingNumber As IEntityImplementation Implements LightSwitchApplication.Greensheet.DetailsClass.IImplementation.DrawingNumber
            Get
                Return _drawingNumber
            End Get
            Set(value As IEntityImplementation)
                _drawingNumber = Repoint(_drawingNumber, value, Me, Function(d) d.Greensheet)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stored values for one detail line; only its Greensheet link has list bookkeeping, and the
    ''' other properties are plain storage.
    ''' </summary>
    Public Class GreensheetDetails
        Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation

        Private _greensheet As Greensheet

        Public Property Id As Integer Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Id
        Public Property ItemID As Decimal? Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.ItemID
        Public Property QtyEa As Integer Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.QtyEa
        Public Property Description As String Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Description
        Public Property Material As String Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Material
        Public Property MTRs As Boolean Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.MTRs
        Public Property Status As String Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Status
        Public Property Notes As String Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Notes
        Public Property PriceEach As Decimal? Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.PriceEach
        Public Property Supplier As String Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Supplier
        Public Property RowVersion As Byte() Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.RowVersion

        Public Property Greensheet As IEntityImplementation Implements LightSwitchApplication.GreensheetDetails.DetailsClass.IImplementation.Greensheet
            Get
                Return _greensheet
            End Get
            Set(value As IEntityImplementation)
                ' Keeps the parent greensheet's GreensheetDetails list, which the loop in Main
                ' walks, in step with this link.
                _greensheet = Repoint(_greensheet, value, Me, Function(g) g.GreensheetDetails)
            End Set
        End Property
    End Class

End Namespace

Imports LightSwitchApplication
Imports Microsoft.LightSwitch
Imports Xunit

''' <summary>
''' The application's jobs, each run as the program runs them: through a data workspace from
''' Application.Current and its entity sets.
''' </summary>
Public Class EntityTests
    ''' <summary>
    ''' Each test builds its entities through a data workspace from Application.Current, the way the
    ''' program does, and checks the stored values, defaults, computed totals, validation and save
    ''' rules they show. xUnit makes a new instance of the class for each test, so every test gets
    ''' its own workspace and ApplicationData from these two fields. The NewSheet, NewLine and
    ''' NewOrder helpers create an entity with AddNew and then set the few values a test needs.
    ''' </summary>
    Private ReadOnly _workspace As DataWorkspace = Application.Current.CreateDataWorkspace()
    Private ReadOnly _data As ApplicationData = _workspace.ApplicationData

    Private Function NewSheet(qtyOrdered As Integer, Optional drawingNumber As String = Nothing) As Greensheet
        Dim sheet = _data.Greensheets.AddNew()
        sheet.QtyOrdered = qtyOrdered
        ' A Drawing is created only when a number is passed, so sheets made without one have no
        ' drawing and their SummaryGS stays Nothing.
        If drawingNumber IsNot Nothing Then
            sheet.DrawingNumber = _data.Drawings.AddNew()
            sheet.DrawingNumber.DrawingNumber = drawingNumber
        End If
        Return sheet
    End Function

    Private Function NewLine(sheet As Greensheet, qtyEa As Integer, priceEach As Decimal?) As GreensheetDetails
        Dim line = _data.GreensheetDetailsSet.AddNew()
        line.QtyEa = qtyEa
        line.PriceEach = priceEach
        ' The sheet is set last, and Nothing is allowed, so a test can make a line with no sheet.
        line.Greensheet = sheet
        Return line
    End Function

    Private Function NewOrder(workOrder As String, orderDate As Date) As Order
        Dim order = _data.Orders.AddNew()
        order.WorkOrder = workOrder
        order.OrderDate = orderDate
        Return order
    End Function

    <Fact>
    Public Sub Start_AddNewPutsEachEntityInItsSetOfTheWorkspace()
        Assert.Same(_data.Customers, _data.Customers.AddNew().Details.EntitySet)
        Assert.Same(_data.Orders, _data.Orders.AddNew().Details.EntitySet)
        Assert.Same(_data.Drawings, _data.Drawings.AddNew().Details.EntitySet)
        Assert.Same(_data.GreensheetDetailsSet, _data.GreensheetDetailsSet.AddNew().Details.EntitySet)
        Dim sheet = _data.Greensheets.AddNew()
        Assert.Same(_workspace, sheet.Details.EntitySet.Details.DataWorkspace)
        ' QtyOrdered is 1 straight after AddNew, before any value is set.
        Assert.Equal(1, sheet.QtyOrdered)
    End Sub

    <Fact>
    Public Sub Customer_StoresItsValuesAndListsAndQueriesItsOrdersAndDrawings()
        Dim customer = _data.Customers.AddNew()
        customer.CustomerName = "Acme Tooling"
        Assert.Equal("Acme Tooling", customer.Details.ImplementationEntity.CustomerName)
        ' ToString gives the first String storage property, which for a customer is CustomerName.
        Assert.Equal("Acme Tooling", customer.ToString())

        Dim first = NewOrder("WO-1", #1/5/2026#)
        Dim second = NewOrder("WO-2", #1/6/2026#)
        first.Customer = customer
        second.Customer = customer
        ' This order belongs to a different customer, so the list below shows that Order holds
        ' only this customer's orders.
        NewOrder("WO-3", #1/7/2026#).Customer = _data.Customers.AddNew()
        Dim drawing = _data.Drawings.AddNew()
        drawing.DrawingNumber = "D-1"
        drawing.Customer = customer

        Assert.Equal({first, second}, customer.Order)
        Assert.Equal({drawing}, customer.Drawings)
        Assert.Same(second, customer.OrderQuery.Where(Function(o) o.WorkOrder = "WO-2").Single())
        Assert.Empty(customer.DrawingsQuery.Where(Function(d) d.DrawingNumber = "D-2"))

        ' Order is read again on every enumeration, so clearing a foreign key drops that order
        ' with no refresh.
        second.Customer = Nothing
        Assert.Equal({first}, customer.Order)
    End Sub

    <Fact>
    Public Sub Order_OrderedDateFollowsTheOrderDate()
        Dim order = _data.Orders.AddNew()
        Assert.Null(order.OrderedDate)
        order.OrderDate = #2/3/2026#
        Assert.Equal(#2/3/2026#, order.OrderedDate.Value)
    End Sub

    <Theory>
    <InlineData(-1, True)>
    <InlineData(0, False)>
    <InlineData(Nothing, False)>
    Public Sub Order_ShipDateBeforeTheOrderDateIsAnError(shipDaysAfterOrder As Integer?, isError As Boolean)
        Dim order = NewOrder("WO-1", #2/3/2026#)
        ' Passing Nothing leaves ShipDate empty, which must not count as earlier than the order
        ' date.
        order.ShipDate = If(shipDaysAfterOrder.HasValue, order.OrderDate.AddDays(shipDaysAfterOrder.Value), CType(Nothing, Date?))

        Dim results = order.Details.ValidationResults
        If isError Then
            Dim result = Assert.Single(results)
            Assert.Equal("Error: Ship date cannot be earlier than the order date.", result.ErrorMessage)
            Assert.Equal("ShipDate", Assert.Single(result.MemberNames))
        Else
            Assert.Empty(results)
        End If
    End Sub

    <Fact>
    Public Sub Order_SaveIsRefusedWhileTheShipDateIsWrongAndPassesOnceMended()
        Dim order = NewOrder("WO-1", #2/3/2026#)
        order.ShipDate = #2/2/2026#
        Dim refused = Assert.Throws(Of ValidationException)(Sub() _data.SaveChanges())
        Assert.Equal("Error: Ship date cannot be earlier than the order date.", refused.Message)

        order.ShipDate = #2/3/2026#
        _data.SaveChanges()

        ' The order date now has a time later in the day than the ship date, and the save must
        ' still pass.
        order.OrderDate = #2/3/2026 2:30:00 PM#
        _data.SaveChanges()
    End Sub

    <Fact>
    Public Sub Order_TotalsAddUpItsGreensheets()
        Dim order = NewOrder("WO-1", #2/3/2026#)
        Dim first = NewSheet(2)
        first.SalesEach = 100D
        first.ASMEEach = 10D
        Dim second = NewSheet(1)
        second.SalesEach = 40D
        NewLine(second, 1, 15D)
        first.Order = order
        second.Order = order
        Dim other = NewSheet(1)
        other.SalesEach = 999D
        other.Order = NewOrder("WO-2", #2/3/2026#)

        ' Cost is 20 for the first sheet (ASMEEach 10 × qty 2) plus 15 for the second sheet's line
        ' (1 × 15). Sales is 100 × 2 + 40 × 1 = 240. The sheet on WO-2 is left out of both.
        Assert.Equal(35D, order.OrderTotalCost)
        Assert.Equal(240D, order.OrderTotalSales)
    End Sub

    <Fact>
    Public Sub Drawing_StartsUnmarkedAndTellsWhenAGreensheetIsEntered()
        Dim drawing = _data.Drawings.AddNew()
        Assert.False(drawing.ToDelete)
        ' TotalGreensheetsEntered stays Nothing until a greensheet points at the drawing, and then
        ' it becomes "Yes".
        Assert.Null(drawing.TotalGreensheetsEntered)

        _data.Greensheets.AddNew().DrawingNumber = drawing
        Assert.Equal("Yes", drawing.TotalGreensheetsEntered)
    End Sub

    <Fact>
    Public Sub Greensheet_StartsWithTodayQuantityOneAndRevZero()
        Dim sheet = _data.Greensheets.AddNew()
        Assert.Equal(Date.Today, sheet.DateEntered)
        Assert.Equal(1, sheet.QtyOrdered)
        Assert.Equal("0", sheet.Rev)
    End Sub

    <Fact>
    Public Sub Greensheet_CostsTheJob()
        Dim sheet = NewSheet(3, "D-2207")
        sheet.Rev = "B"
        sheet.LaborEach = 1.234D
        sheet.SalesEach = 250D
        NewLine(sheet, 4, 2.5D)
        NewLine(sheet, 8, 0.75D)

        ' Each line's quantity is QtyEa × QtyOrdered: 4 × 3 = 12 at 2.5 gives 30, and 8 × 3 = 24
        ' at 0.75 gives 18. That makes 48 in all, or 16 for each of the 3 pieces.
        Assert.Equal(48D, sheet.MaterialCostTotal)
        Assert.Equal(16D, sheet.MaterialCostEach)
        Assert.Equal(129.5D, sheet.LaborTotal)
        Assert.Equal(750D, sheet.SalesTotal)
        ' 177.5 is material 48 plus labor 129.5. Adding ASMEEach 12.5 × 3 = 37.5 brings it to 215,
        ' which is 71.67 for each piece once rounded.
        Assert.Equal(177.5D, sheet.ExpenseTotal)
        sheet.ASMEEach = 12.5D
        Assert.Equal(215D, sheet.ExpenseTotal)
        Assert.Equal(71.67D, Math.Round(sheet.ExpenseEach, 2))
        ' 215 expense over 750 sales is about 0.287, and the test expects 0.29.
        Assert.Equal(0.29D, sheet.Factor)
        Assert.Equal("D-2207 Rev. B", sheet.SummaryGS)
    End Sub

    <Fact>
    Public Sub Greensheet_WithoutFiguresCostsNothing()
        Dim sheet = NewSheet(2)
        sheet.LaborEach = 1D
        Assert.Equal(0D, sheet.MaterialCostEach)
        Assert.Equal(0D, sheet.SalesTotal)
        ' With no sales, Factor must come out as 0 and not as a division failure.
        Assert.Equal(0D, sheet.Factor)
        Assert.Null(sheet.SummaryGS)
    End Sub

    <Fact>
    Public Sub GreensheetLine_WorksOutQuantityPriceAndReportText()
        Dim line = NewLine(NewSheet(25), 4, 2.5D)
        ' QtyTotal takes the sheet's QtyOrdered into account: 4 × 25 = 100.
        Assert.Equal(100, line.QtyTotal)
        Assert.Equal(250D, line.PriceTotal)
        line.PriceEach = 3D
        Assert.Equal(300D, line.PriceTotal)
        line.PriceEach = Nothing
        ' An empty PriceEach counts as 0, so PriceTotal is 0 and not Nothing.
        Assert.Equal(0D, line.PriceTotal)

        Assert.Null(line.MTRsforReport)
        line.MTRs = True
        Assert.Equal("MTR's Req'd", line.MTRsforReport)
    End Sub

    <Fact>
    Public Sub GreensheetLine_WithoutASheetHasNoQuantity()
        Dim line = NewLine(Nothing, 4, 2.5D)
        ' With no sheet there is no QtyOrdered to multiply by, so QtyTotal is Nothing while
        ' PriceTotal still falls back to 0.
        Assert.Null(line.QtyTotal)
        Assert.Equal(0D, line.PriceTotal)
    End Sub

    <Fact>
    Public Sub GreensheetLine_MovedToAnotherSheetLeavesTheFirst()
        Dim first = NewSheet(1)
        Dim second = NewSheet(1)
        Dim line = NewLine(first, 1, 1D)
        Assert.Equal({line}, first.GreensheetDetails)

        line.Greensheet = second
        ' Moving the line to another sheet takes it out of the first sheet's GreensheetDetails,
        ' because that collection is read again and is not held as a copy.
        Assert.Empty(first.GreensheetDetails)
        Assert.Equal({line}, second.GreensheetDetails)
        Assert.Same(second, line.Greensheet)
    End Sub

    <Fact>
    Public Sub SaveChanges_PassesWhenNoEntityHasErrors()
        Dim order = NewOrder("WO-1", #2/3/2026#)
        order.ShipDate = #2/10/2026#
        order.Customer = _data.Customers.AddNew()
        Dim sheet = NewSheet(2, "D-1")
        sheet.Order = order
        NewLine(sheet, 1, 1D)
        _data.SaveChanges()
    End Sub

    <Fact>
    Public Sub Permissions_AllPermissionsListsTheEight()
        ' Assert.Equal compares the two lists element by element, so AllPermissions must give the
        ' eight in exactly this order.
        Assert.Equal({Permissions.SecurityAdministration, Permissions.CanView, Permissions.CanEdit, Permissions.CanDelete,
                      Permissions.CanEditCustomer, Permissions.CanDeleteCustomer, Permissions.CanDeleteOrders, Permissions.CanDeleteDrawings},
                     Permissions.AllPermissions)
    End Sub

    <Fact>
    Public Sub DetailsProperties_GiveTheEntitysPropertyWithItsNameAndValue()
        Dim customer = _data.Customers.AddNew()
        customer.CustomerName = "Acme"
        Dim name = customer.Details.Properties.CustomerName
        Assert.Equal("CustomerName", name.Name)
        Assert.Equal("Acme", name.Value)
        customer.CustomerName = "Acme Tooling"
        ' Value reads the entity's current value each time, so a name taken earlier sees later
        ' changes.
        Assert.Equal("Acme Tooling", name.Value)
        ' Properties.CustomerName hands back the same object on each access.
        Assert.Same(name, customer.Details.Properties.CustomerName)
    End Sub
End Class

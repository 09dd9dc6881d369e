Imports LightSwitchApplication
Imports Microsoft.LightSwitch

''' <summary>
''' Does the host's part: starts the application, fills one data workspace through its entity
''' sets, shows what the entities compute and saves.
''' </summary>
Module Program
    Sub Main()
        ' One workspace holds every entity created below, so each SaveChanges call further down
        ' submits the customer, order, drawing, greensheet and its detail lines together.
        Dim data = Application.Current.CreateDataWorkspace().ApplicationData

        Dim customer = data.Customers.AddNew()
        customer.CustomerName = "Acme Tooling"

        Dim order = data.Orders.AddNew()
        order.WorkOrder = "WO-1001"
        order.OrderDate = #3/2/2026#
        ' Setting the reference goes down to the stored order object, whose Customer setter adds
        ' that object to the stored customer's Order list.
        order.Customer = customer

        Dim drawing = data.Drawings.AddNew()
        drawing.DrawingNumber = "D-2207"
        drawing.Customer = customer

        Dim sheet = data.Greensheets.AddNew()
        sheet.Order = order
        sheet.DrawingNumber = drawing
        sheet.QtyOrdered = 3
        sheet.LaborEach = 1.234D
        sheet.SalesEach = 250D
        sheet.ASMEEach = 12.5D
        ' Each call adds one detail line to the sheet; the True and False MTRs values give the
        ' printout one line of each kind.
        AddLine(data, sheet, "Plate 1/2 in", 4, 2.5D, True)
        AddLine(data, sheet, "Bolt M12", 8, 0.75D, False)

        For Each line In sheet.GreensheetDetails
            Console.WriteLine($"Line {line}: QtyTotal {line.QtyTotal}, PriceTotal {line.PriceTotal}, MTRsforReport {line.MTRsforReport}")
        Next
        Console.WriteLine($"Greensheet {sheet.SummaryGS}, entered {sheet.DateEntered:yyyy-MM-dd}:")
        Console.WriteLine($"  MaterialCostTotal {sheet.MaterialCostTotal}, MaterialCostEach {sheet.MaterialCostEach}")
        Console.WriteLine($"  LaborTotal {sheet.LaborTotal}, SalesTotal {sheet.SalesTotal}")
        Console.WriteLine($"  ExpenseTotal {sheet.ExpenseTotal}, ExpenseEach {sheet.ExpenseEach}, Factor {sheet.Factor}")
        Console.WriteLine($"Order {order}, ordered {order.OrderedDate:yyyy-MM-dd}: OrderTotalCost {order.OrderTotalCost}, OrderTotalSales {order.OrderTotalSales}")
        Console.WriteLine($"Drawing {drawing}: TotalGreensheetsEntered {drawing.TotalGreensheetsEntered}")
        Console.WriteLine($"Customer {customer}: {customer.Order.Count()} order(s), {customer.Drawings.Count()} drawing(s)")

        ' A ship date one day before the order date goes through the order's ShipDate rule during
        ' SaveChanges; a ValidationException from that save is caught and printed, and the run
        ' goes on.
        order.ShipDate = order.OrderDate.AddDays(-1)
        Try
            data.SaveChanges()
        Catch ex As ValidationException
            Console.WriteLine($"Save refused with ship date {order.ShipDate:yyyy-MM-dd}: {ex.Message}")
        End Try

        ' This save sits outside any Try, so a failure here ends Main with the exception.
        order.ShipDate = order.OrderDate.AddDays(7)
        data.SaveChanges()
        Console.WriteLine($"Saved with ship date {order.ShipDate:yyyy-MM-dd}")
    End Sub

    ''' <summary>
    ''' The Greensheet assignment is what puts the new line into sheet.GreensheetDetails, which the
    ''' loop in Main walks.
    ''' </summary>
    Private Sub AddLine(data As ApplicationData, sheet As Greensheet, description As String, qtyEa As Integer, priceEach As Decimal, mtrs As Boolean)
        Dim line = data.GreensheetDetailsSet.AddNew()
        line.Description = description
        line.QtyEa = qtyEa
        line.PriceEach = priceEach
        line.MTRs = mtrs
        line.Greensheet = sheet
    End Sub
End Module

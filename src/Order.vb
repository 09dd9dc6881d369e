' Supplies the Order's computed values and ship-date check: the ordered date copies OrderDate, and
' the cost and sales totals sum matching Greensheets.
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Client

Partial Public Class Order

    Private Sub OrderedDate_Compute(ByRef result As Date?)

        If Me.OrderDate <> Nothing Then

            result = Me.OrderDate

        End If

    End Sub

    ' When setting a value for a date property in code, LightSwitch converts the date time value that's stored to be the date at midnight.

    Private Sub ShipDate_Validate(results As EntityValidationResultsBuilder)

        ' Equal dates pass; only a ship date strictly before the order date is flagged.
        If Me.ShipDate < Me.OrderDate Then

            results.AddPropertyError("Error: Ship date cannot be earlier than the order date.")

        End If

    End Sub

    Private Sub OrderTotalCost_Compute(ByRef result As Decimal)

        ' Matches on the WorkOrder value, so every Greensheet whose order shares this work order
        ' counts; expense totals 100 and 50 give 150.
        For Each item In Greensheets.Where(Function(Greensheet) Greensheet.Order.WorkOrder = Me.WorkOrder)

            If item.ExpenseTotal <> Nothing Then

                result += item.ExpenseTotal

            End If

        Next

    End Sub

    Private Sub OrderTotalSales_Compute(ByRef result As Decimal)

        ' Uses the same filter as the cost total, summing SalesTotal instead.
        For Each item In Greensheets.Where(Function(Greensheet) Greensheet.Order.WorkOrder = Me.WorkOrder)

            If item.SalesTotal <> Nothing Then

                result += item.SalesTotal

            End If

        Next

    End Sub

End Class

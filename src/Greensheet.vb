' Gives a new record default values and derives costs, labor, sales and ratios from its detail
' lines and quantities. MaterialCostTotal sums detail prices, LaborTotal and SalesTotal scale
' per-unit values by QtyOrdered, ExpenseTotal combines these, and Factor and ExpenseEach divide
' ExpenseTotal.
Partial Public Class Greensheet
#Region "Created"

    Private Sub Greensheet_Created()
        DateEntered = DateTime.Today
        QtyOrdered = 1
        Rev = "0"
    End Sub

#End Region

#Region "Computed"


    Private Sub MaterialCostTotal_Compute(ByRef result As Decimal)
        Dim ExtPriceSum As Double = 0

        ' Lines with a zero PriceTotal add nothing, so skipping them leaves the sum unchanged, and
        ' no lines gives 0.
        For Each gDet As GreensheetDetails In GreensheetDetails
            If gDet.PriceTotal <> 0 Then
                ExtPriceSum = ExtPriceSum + CDbl(gDet.PriceTotal)
            End If
        Next
        result = CDec(ExtPriceSum)

    End Sub


    Private Sub MaterialCostEach_Compute(ByRef result As Decimal)
        ' With zero material cost or quantity, result is left as it was.
        If MaterialCostTotal <> 0 AndAlso QtyOrdered <> 0 Then
            result = MaterialCostTotal / QtyOrdered
        End If
    End Sub

    Private Sub SummaryGS_Compute(ByRef result As String)
        If DrawingNumber IsNot Nothing Then
            result = DrawingNumber.ToString & " Rev. " & Rev
        End If

    End Sub

    Private Sub SalesTotal_Compute(ByRef result As Decimal)
        If SalesEach IsNot Nothing Then
            result = CDec(CDbl(QtyOrdered) * CDbl(SalesEach))
        End If

    End Sub

    Private Sub LaborTotal_Compute(ByRef result As Decimal)
        If LaborEach IsNot Nothing Then
            Dim dblMinutes As Double = CDbl(QtyOrdered) * CDbl(LaborEach)
            dblMinutes = Math.Round(dblMinutes, 2)
            ' Minutes are rounded to cents first, e.g. 4 × 2.5 = 10 minutes gives 350.
            result = CDec(dblMinutes * 35)
        End If
    End Sub

    Private Sub ExpenseTotal_Compute(ByRef result As Decimal)
        If ASMEEach IsNot Nothing Then
            result = CDec(LaborTotal + MaterialCostTotal + (QtyOrdered * ASMEEach))
        Else
            result = LaborTotal + MaterialCostTotal
        End If
    End Sub

    Private Sub Factor_Compute(ByRef result As Decimal)
        ' For example, expense 1200 over sales 1500 gives 0.8.
        If Not ExpenseTotal = 0 And Not SalesTotal = 0 Then
            Dim tempResult As Double = ExpenseTotal / SalesTotal
            result = CDec(Math.Round(tempResult, 2))
        Else
            ' Nothing assigned to a Decimal is 0.
            result = Nothing
        End If
    End Sub

    Private Sub ExpenseEach_Compute(ByRef result As Decimal)
        If Not ExpenseTotal = 0 And Not QtyOrdered = 0 Then
            result = ExpenseTotal / QtyOrdered
        End If
    End Sub

#End Region



End Class

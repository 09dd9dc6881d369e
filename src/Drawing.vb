' Adds two rules to the Drawing entity: a new record starts with ToDelete cleared, and a computed
' string reports "Yes" once any Greensheet is linked.
Option Strict On
Option Explicit On
Imports System
Imports System.Linq
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Framework.Serialization

Partial Public Class Drawing
    Inherits EntityObject(Of Drawing, Drawing.DetailsClass)
 
#Region "Methods to exclude from code generation"

    <System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub Drawing_Created()
        Me.ToDelete = False
    End Sub

#End Region


#Region "Computed Property Rules"

    Private Sub TotalGreensheetsEntered_Compute(ByRef result As String)
        Dim n As Integer = 0
        ' Counts the related Greensheet items by walking through them one by one.
        For Each gs In Me.Greensheet
            n = n + 1
        Next

        ' With three greensheets n is 3 and result becomes "Yes"; with none, result keeps whatever
        ' value it was passed in.
        If Not n = 0 Then
            result = "Yes"
        End If
    End Sub

#End Region


End Class

Imports System.Collections.ObjectModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework

''' <summary>
''' The running application: it hands out data workspaces.
''' </summary>
Public NotInheritable Class Application
    Implements IApplication(Of DataWorkspace)

    ''' <summary>
    ''' One shared instance, created when the class is first used, serves the whole process.
    ''' </summary>
    Public Shared ReadOnly Property Current As New Application()

    Public Function CreateDataWorkspace() As DataWorkspace Implements IApplication(Of DataWorkspace).CreateDataWorkspace
        ' Each call builds a fresh workspace with its own data service and entity sets, so
        ' entities added in one workspace are not in another's sets.
        Return New DataWorkspace()
    End Function
End Class

Public NotInheritable Class DataWorkspace
    Public Sub New()
        ' The data service is handed the workspace that owns it, and it builds its entity sets in
        ' its own constructor.
        ApplicationData = New ApplicationData(Me)
    End Sub

    Public ReadOnly Property ApplicationData As ApplicationData
End Class

''' <summary>
''' The application's data service: one entity set per entity.
''' </summary>
Public NotInheritable Class ApplicationData
    Inherits DataService

    Public Sub New(dataWorkspace As DataWorkspace)
        MyBase.New(dataWorkspace)
        ' Each of the five entity sets is given this service as its owner.
        Customers = New EntitySet(Of Customer)(Me)
        Orders = New EntitySet(Of Order)(Me)
        Drawings = New EntitySet(Of Drawing)(Me)
        Greensheets = New EntitySet(Of Greensheet)(Me)
        GreensheetDetailsSet = New EntitySet(Of GreensheetDetails)(Me)
    End Sub

    Public ReadOnly Property Customers As EntitySet(Of Customer)
    Public ReadOnly Property Orders As EntitySet(Of Order)
    Public ReadOnly Property Drawings As EntitySet(Of Drawing)
    Public ReadOnly Property Greensheets As EntitySet(Of Greensheet)
    Public ReadOnly Property GreensheetDetailsSet As EntitySet(Of GreensheetDetails)
End Class

Public NotInheritable Class ApplicationPermissions
    ''' <summary>
    ''' Eight permission names wrapped read-only, so callers can read the list but cannot add or
    ''' remove entries.
    ''' </summary>
    Public Shared ReadOnly Property AllPermissions As New ReadOnlyCollection(Of String)({
        Permissions.SecurityAdministration, Permissions.CanView, Permissions.CanEdit, Permissions.CanDelete,
        Permissions.CanEditCustomer, Permissions.CanDeleteCustomer, Permissions.CanDeleteOrders, Permissions.CanDeleteDrawings})
End Class

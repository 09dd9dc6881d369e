Imports Microsoft.LightSwitch.Security
Imports System.CodeDom.Compiler
Imports System.Collections.ObjectModel

''' <summary>
''' Application permission constants.
'''</summary>
<GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>
<DebuggerNonUserCode>
Public Module Permissions
''' <summary>
''' Security Administration: All access to authorization and membership management.
''' </summary>
Public Const SecurityAdministration As String = "Microsoft.LightSwitch.Security:SecurityAdministration"
''' <summary>
''' View and read information.
''' </summary>
Public Const CanView As String = "LightSwitchApplication:CanView"
''' <summary>
''' Modify existing information.
''' </summary>
Public Const CanEdit As String = "LightSwitchApplication:CanEdit"
''' <summary>
''' Delete existing information.
''' </summary>
Public Const CanDelete As String = "LightSwitchApplication:CanDelete"
''' <summary>
''' Enables edit, insert, and update capability on Customer.
''' </summary>
Public Const CanEditCustomer As String = "LightSwitchApplication:CanEditCustomer"
''' <summary>
''' Enables deletion of rows from Customer.
''' </summary>
Public Const CanDeleteCustomer As String = "LightSwitchApplication:CanDeleteCustomer"
''' <summary>
''' Enables deletion of rows from Orders.
''' </summary>
Public Const CanDeleteOrders As String = "LightSwitchApplication:CanDeleteOrders"
''' <summary>
''' Enables deletion of rows from Drawings.
''' </summary>
Public Const CanDeleteDrawings As String = "LightSwitchApplication:CanDeleteDrawings"

''' <summary>
''' All permissions for this application.
''' </summary>
Public ReadOnly Property AllPermissions() As ReadOnlyCollection(Of String)
    Get
        Return ApplicationPermissions.AllPermissions
    End Get
End Property
End Module

Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework.Base


''' <summary>
''' One purchasing-sheet line. The stored fields are kept in an implementation entity, reached
''' through DetailsClass. QtyTotal, PriceTotal and MTRsforReport are computed every time they
''' are read and are never stored.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
Public NotInheritable Class GreensheetDetails
    Inherits Microsoft.LightSwitch.Framework.Base.EntityObject(Of GreensheetDetails, GreensheetDetails.DetailsClass)
    
    ''' <summary>
    ''' Parameterless constructor. It forwards to the set-taking constructor, so both ways of making
    ''' a GreensheetDetails share one base call and one Initialize call. Setup added later belongs
    ''' in that other constructor so that both paths get it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Sub New()
        ' Creates the entity with no entity set. Details are still set up through the other
        ' constructor.
        Me.New(Nothing)
    End Sub
    
    ''' <summary>
    ''' __GreensheetDetails_CreateNew calls this constructor with the set the framework supplies.
    ''' The parameterless constructor reaches it too, with Nothing as the set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Sub New(ByVal entitySet As Microsoft.LightSwitch.Framework.EntitySet(Of GreensheetDetails))
        ' In VB the base call must be the first statement of a constructor. The entity set
        ' therefore reaches EntityObject before Initialize or any property access can run.
        MyBase.New(entitySet)
        ' Initialize must run after the base constructor, because it sets up the details for
        ' an entity that already has its entity set assigned.
        Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).Initialize(Me)
    End Sub
    
    ''' <summary>
    ''' The running application, as the typed interface for this app's DataWorkspace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private ReadOnly Property Application() As Microsoft.LightSwitch.IApplication(Of DataWorkspace)
        Get
            ' Reads Application.Current on every access and keeps no copy of it in this entity.
            ' The result is exposed through the typed IApplication interface for this app's
            ' DataWorkspace.
            Return LightSwitchApplication.Application.Current
        End Get
    End Property
    
    ''' <summary>
    ''' The workspace that owns this entity's set, reached through the set's data service. It
    ''' only makes sense once the entity belongs to a set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Private ReadOnly Property DataWorkspace() As DataWorkspace
        Get
            ' Each Details step moves one level out: from the entity to its entity set, then to
            ' that set's data service, then to the service's workspace. CType then converts the
            ' result to this app's DataWorkspace, and a workspace of any other class would raise
            ' InvalidCastException here.
            Return CType(MyBase.Details.EntitySet.Details.DataService.Details.DataWorkspace,LightSwitchApplication.DataWorkspace)
        End Get
    End Property
    
    ''' <summary>
    ''' Stored key field. Like every stored property in this class, the getter and setter keep no
    ''' field of their own. They pass the shared Id Entry from PropertySetProperties to
    ''' EntityDetails, and that Entry names the _Id callbacks that read and write the implementation
    ''' entity.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Property Id() As Integer
        Get
            ' The Integer type argument matches the Integer in the Id Entry, in the _Id callbacks
            ' and in IImplementation.Id. Changing the column type means changing all of them
            ' together.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Integer)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Id)
        End Get
        Set
            ' The value goes to EntityDetails with the same Entry. That Entry names
            ' _Id_SetImplementationValue as the writer, _Id_Validate as the validator and
            ' _Id_OnValueChanged as the change hook.
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of Integer)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Id, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Decimal, so a row may have no ItemID at all. _ItemID_Validate adds no rule, so no
    ''' code in this class rejects Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ItemID() As System.Nullable(Of Decimal)
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of System.Nullable(Of Decimal))(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.ItemID)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of System.Nullable(Of Decimal))(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.ItemID, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Factor that QtyTotal_Compute multiplies by the parent sheet's QtyOrdered. As a plain Integer
    ''' it can never be null. A QtyEa of 0 gives QtyTotal 0 whenever the parent sheet has any detail
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Property QtyEa() As Integer
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Integer)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.QtyEa)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of Integer)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.QtyEa, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Computed from QtyEa and the parent sheet's QtyOrdered. It is read-only and can be null;
    ''' see QtyTotal_Compute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public ReadOnly Property QtyTotal() As System.Nullable(Of Integer)
        Get
            ' There is no setter here, and the QtyTotal Entry registers no setter callback, so
            ' this value can only come from _QtyTotal_ComputeValue. The Nullable(Of Integer) type
            ' lets it report null when the parent has no detail rows or when the computation
            ' throws.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of System.Nullable(Of Integer))(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.QtyTotal)
        End Get
    End Property
    
    ''' <summary>
    ''' Free text. _Description_Validate adds no rule, so Nothing, empty text and text of any length
    ''' all pass the checks in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Description() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Description)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Description, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Stored text on the same pattern as Description. Its Entry registers the same six callbacks,
    ''' each one named _Material_ followed by its role.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Property Material() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Material)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Material, value)
        End Set
    End Property
    
    ''' <summary>
    ''' When this is True, MTRsforReport holds the report text. Changing it changes what the
    ''' report shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Property MTRs() As Boolean
        Get
            ' Getter for the stored flag. MTRsforReport_Compute reads it each time the report text
            ' is computed, so the text follows the flag even though _MTRs_OnValueChanged holds no
            ' code.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Boolean)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.MTRs)
        End Get
        Set
            ' Writing False makes the next computed MTRsforReport Nothing, and writing True makes
            ' it the fixed report text.
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of Boolean)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.MTRs, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Stored text. No list of allowed values is enforced here, because _Status_Validate adds no
    ''' rule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Status() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Status)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Status, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Stored text on the same pattern as Description. Nothing in this class reads Notes, so
    ''' changing it affects no computed property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Notes() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Notes)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Notes, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Unit price. A null price makes PriceTotal fall back to 0, and so does a null QtyTotal. A
    ''' price of 0 gives the same 0, so a PriceTotal of 0 on its own cannot tell a missing price
    ''' from a zero one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property PriceEach() As System.Nullable(Of Decimal)
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of System.Nullable(Of Decimal))(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.PriceEach)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of System.Nullable(Of Decimal))(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.PriceEach, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Stored text. Like Notes, it feeds no computed property in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Supplier() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Supplier)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Supplier, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Computed from MTRs. It is read-only and is either the fixed text or Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public ReadOnly Property MTRsforReport() As String
        Get
            ' The value comes from _MTRsforReport_ComputeValue. Because the type is String,
            ' callers must expect Nothing, not an empty string, when MTRs is False.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.MTRsforReport)
        End Get
    End Property
    
    ''' <summary>
    ''' Computed from QtyTotal and PriceEach. It is read-only and falls back to 0 when either
    ''' one is missing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public ReadOnly Property PriceTotal() As Decimal
        Get
            ' Plain Decimal, not Nullable, so the getter always returns a number. That number is
            ' either the product of QtyTotal and PriceEach or the 0 that _PriceTotal_ComputeValue
            ' starts with when PriceTotal_Compute skips its assignment.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Decimal)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.PriceTotal)
        End Get
    End Property
    
    ''' <summary>
    ''' EditorBrowsable Advanced hides this member from the editor's default member list. It still
    ''' reads and writes through its Entry, just like the other stored fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Property RowVersion() As Byte()
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Byte())(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.RowVersion)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of Byte())(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.RowVersion, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The parent sheet for this line. Both QtyTotal and QtyTotal_Compute read QtyOrdered and
    ''' the detail list through it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
    Public Property Greensheet() As Greensheet
        Get
            ' Returns the parent through the reference Entry. QtyTotal_Compute reads this property
            ' twice per computation, once for the detail list and once for QtyOrdered.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).GetValue(Of Greensheet)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet)
        End Get
        Set
            ' Assigning a parent goes through _Greensheet_SetImplementationValue. That callback
            ' stores the parent's implementation entity, not the Greensheet object, on
            ' IImplementation.Greensheet.
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass).SetValue(Of Greensheet)(Me, LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Private instance method that fills result by reference. _QtyTotal_ComputeValue is its only
    ''' caller in this class, and that nested class may call it because VB lets a nested type reach
    ''' the private members of the type that encloses it.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub QtyTotal_Compute(ByRef result As System.Nullable(Of Integer))
        ' The Try covers both the emptiness check and the multiplication, so an exception from
        ' either one ends in the Catch below and never reaches the caller. FirstOrDefault is used
        ' only to test whether the collection has an element; the element itself is not read.
        Try
            ' The total is worked out only when the parent sheet lists at least one detail
            ' row. If that list is empty, nothing is assigned and the caller's starting value
            ' stays, which is null (set in _QtyTotal_ComputeValue).
            If Me.Greensheet.GreensheetDetails.FirstOrDefault IsNot Nothing Then
                ' Example: QtyEa 4 on a sheet with QtyOrdered 25 gives QtyTotal 100.
                ' PriceTotal is derived from this value, so any change here also changes the
                ' line price.
                result = QtyEa * Me.Greensheet.QtyOrdered
            End If
        Catch 
            ' Any exception in the block ends with a null total, not an error. This includes
            ' the case where Greensheet is Nothing and so has no detail list to read. Screens
            ' and PriceTotal must therefore be ready for a null QtyTotal.
            result = New System.Nullable(Of Integer)
        End Try
    End Sub
    
    ''' <summary>
    ''' Sets result from MTRs alone. No other property is read, so the report text changes only when
    ''' MTRs changes.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub MTRsforReport_Compute(ByRef result As String)
        ' The report gets the fixed text only when the flag is set. Otherwise it gets Nothing,
        ' so no text at all is printed, not a negative phrase.
        If MTRs Then
            ' Report text for a set flag. The literal is returned exactly as written, apostrophes
            ' included, so any report or comparison that matches on it must use the same
            ' characters.
            result = "MTR's Req'd"
        Else
            ' Assigned even though _MTRsforReport_ComputeValue already starts result at Nothing.
            ' This way the method gives the same answer whatever starting value a caller passes
            ' in.
            result = Nothing
        End If
    End Sub
    
    ''' <summary>
    ''' Reads QtyTotal, which runs QtyTotal_Compute in turn. PriceTotal therefore depends on QtyEa,
    ''' the parent's QtyOrdered, whether the parent has any detail rows, and PriceEach. Example:
    ''' QtyEa 4, QtyOrdered 25 and PriceEach Nothing give QtyTotal 100 and PriceTotal 0; with
    ''' PriceEach 3 the result is 300.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub PriceTotal_Compute(ByRef result As Decimal)
        ' Both factors must have a value. Otherwise nothing is assigned and the result stays
        ' at the zero set by _PriceTotal_ComputeValue. So a missing price or quantity shows as
        ' 0, never as null, because PriceTotal is a plain Decimal.
        If (QtyTotal.HasValue AndAlso PriceEach.HasValue) Then
            ' Example: QtyTotal 100 times PriceEach 2.50 gives 250.00. The product of Integer?
            ' and Decimal? is Decimal?. The HasValue guard above makes sure the conversion to
            ' Decimal never sees null.
            result = CType((QtyTotal * PriceEach),Decimal)
        End If
    End Sub
    
    ''' <summary>
    ''' Details class for one entity. Its instance fields hold each property's Data. Its shared
    ''' constructor registers the create, created and save callbacks. Its nested
    ''' PropertySetProperties holds one shared Entry per property, and the entity's getters and
    ''' setters hand those Entries to EntityDetails.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public NotInheritable Class DetailsClass
        Inherits Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, GreensheetDetails.DetailsClass, GreensheetDetails.DetailsClass.IImplementation, GreensheetDetails.DetailsClass.PropertySet, Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of GreensheetDetails, DetailsClass), Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of GreensheetDetails, DetailsClass))
        
        ''' <summary>
        ''' Holds the create, created and save-with-errors callbacks registered in the shared
        ''' constructor.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private Shared ReadOnly __GreensheetDetailsEntry As Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, DetailsClass).Entry
        
        ''' <summary>
        ''' One Data field per property follows. Each _X_Stub passes its matching field to the
        ''' details callback, so each field and its stub must stay paired. Apart from _Greensheet,
        ''' which the reference callbacks also pass, no field is touched anywhere except in its own
        ''' stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Id As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Integer).Data
        
        ''' <summary>
        ''' The Data type here must match the DetailsCallback type in _ItemID_Stub, because the stub
        ''' passes this field as that callback's second argument. Changing ItemID's type means
        ''' changing the field, the stub, the Entry and both property declarations together.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _ItemID As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Decimal)).Data
        
        ''' <summary>
        ''' Storage holder for QtyEa. It is storage Data, like Id's, because QtyEa is a stored
        ''' member of IImplementation.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _QtyEa As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Integer).Data
        
        ''' <summary>
        ''' A computed-property cache, not a stored field. Its value comes from
        ''' QtyTotal_Compute.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _QtyTotal As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Integer)).Data
        
        ''' <summary>
        ''' Storage holder for Description, passed on only by _Description_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Description As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Storage holder for Material, with String as the type argument to match its Entry.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Material As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Storage holder for the MTRs flag. Its Boolean type argument matches the flag's getter
        ''' and setter.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _MTRs As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Boolean).Data
        
        ''' <summary>
        ''' Storage holder for Status, passed on only by _Status_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Status As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Storage holder for Notes, passed on only by _Notes_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Notes As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Storage holder for PriceEach. It is typed Nullable(Of Decimal) so that a missing price
        ''' can be represented.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _PriceEach As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Decimal)).Data
        
        ''' <summary>
        ''' Storage holder for Supplier, passed on only by _Supplier_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Supplier As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Computed holder for MTRsforReport. It is EntityComputedProperty Data rather than storage
        ''' Data, which matches the three-argument computed Entry for this property.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _MTRsforReport As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data
        
        ''' <summary>
        ''' Computed holder for PriceTotal. Its Decimal type matches PriceTotal_Compute's ByRef
        ''' parameter and the return type of _PriceTotal_ComputeValue.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _PriceTotal As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Decimal).Data
        
        ''' <summary>
        ''' Storage holder for RowVersion, typed Byte() like its IImplementation member.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _RowVersion As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Byte()).Data
        
        ''' <summary>
        ''' Reference holder for the parent sheet. Unlike the storage fields, it is also passed to
        ''' GetImplementationValue, SetImplementationValue and RefreshNavigationProperty by the
        ''' Greensheet callbacks.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Greensheet As Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Greensheet).Data
        
        ''' <summary>
        ''' Shared constructor. .NET runs it once, before the first DetailsClass instance is made or
        ''' any of its shared members is used. The entity Entry and all property Entries therefore
        ''' exist before any entity's details are set up.
        ''' </summary>
        Shared Sub New()
            ' Registers how new entities are made, what runs after creation, and whether
            ' saving with errors is allowed. All three are the shared functions below.
            LightSwitchApplication.GreensheetDetails.DetailsClass.__GreensheetDetailsEntry = New Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of GreensheetDetails, DetailsClass).Entry(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.__GreensheetDetails_CreateNew, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.__GreensheetDetails_Created, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.__GreensheetDetails_AllowSaveWithErrors)
            ' Reading one PropertySetProperties field runs that class's shared initialization.
            ' Every property Entry then exists once DetailsClass has been set up.
            Dim initializeEntry As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Integer).Entry = LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Id
        End Sub
        
        ''' <summary>
        ''' Creation callback, named first in the Entry. It passes the set straight to the
        ''' GreensheetDetails constructor, so the new entity is bound to es before Initialize runs.
        ''' </summary>
        Private Shared Function __GreensheetDetails_CreateNew(ByVal es As Microsoft.LightSwitch.Framework.EntitySet(Of GreensheetDetails)) As GreensheetDetails
            Return New GreensheetDetails(es)
        End Function
        
        ''' <summary>
        ''' Nothing happens after creation. Defaults for new rows have to be set elsewhere.
        ''' </summary>
        Private Shared Sub __GreensheetDetails_Created(ByVal e As GreensheetDetails)
        End Sub
        
        ''' <summary>
        ''' Save callback. It ignores e, so every row gets the same answer.
        ''' </summary>
        Private Shared Function __GreensheetDetails_AllowSaveWithErrors(ByVal e As GreensheetDetails) As Boolean
            ' A result of False means a row with validation errors may not be saved.
            Dim result As Boolean = False
            Return result
        End Function
        
        ''' <summary>
        ''' Public parameterless constructor. It adds no setup of its own beyond the base
        ''' constructor.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Shadows the base member only to give it the concrete command-set type.
        ''' </summary>
        Public Shadows ReadOnly Property Commands() As Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of GreensheetDetails, DetailsClass)
            Get
                ' Shadows hides the base member by name only. A call made through a reference
                ' typed as the base class gets the base Commands, not this typed one.
                Return MyBase.Commands
            End Get
        End Property
        
        ''' <summary>
        ''' Same pattern as Commands, giving Methods its concrete EntityMethodSet type.
        ''' </summary>
        Public Shadows ReadOnly Property Methods() As Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of GreensheetDetails, DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property
        
        ''' <summary>
        ''' Shadows the base member so that callers get the typed PropertySet.
        ''' </summary>
        Public Shadows ReadOnly Property Properties() As PropertySet
            Get
                ' Returns the base Properties object as the typed PropertySet. Callers can then
                ' reach members such as Properties.QtyTotal without a cast of their own.
                Return MyBase.Properties
            End Get
        End Property
        
        ''' <summary>
        ''' Typed access to each property's details, looked up by its Entry in
        ''' PropertySetProperties.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0")>  _
        Public NotInheritable Class PropertySet
            Inherits Microsoft.LightSwitch.Details.Framework.Base.EntityPropertySet(Of GreensheetDetails, DetailsClass)
            
            ''' <summary>
            ''' PropertySet keeps no state of its own. Each member below looks up its item in the
            ''' base set again on every read.
            ''' </summary>
            Public Sub New()
                MyBase.New
            End Sub
            
            ''' <summary>
            ''' Every member below has the same shape: it looks the item up by its shared Entry and
            ''' casts it to the exact property type for that Entry. Stored fields cast to
            ''' EntityStorageProperty, computed ones to EntityComputedProperty, and Greensheet to
            ''' EntityReferenceProperty.
            ''' </summary>
            Public Shadows ReadOnly Property Id() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer)
                Get
                    ' TryCast gives Nothing if the item registered under Id is not a storage
                    ' property of Integer.
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Id),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer)))
                End Get
            End Property
            
            ''' <summary>
            ''' The cast type uses Nullable(Of Decimal), which matches the ItemID Entry. A mismatch
            ''' would make TryCast return Nothing instead of raising an error.
            ''' </summary>
            Public Shadows ReadOnly Property ItemID() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal))
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.ItemID),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal))))
                End Get
            End Property
            
            ''' <summary>
            ''' Details for QtyEa, keyed by the same Entry that GreensheetDetails.QtyEa passes to
            ''' GetValue and SetValue.
            ''' </summary>
            Public Shadows ReadOnly Property QtyEa() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.QtyEa),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer)))
                End Get
            End Property
            
            ''' <summary>
            ''' Computed lookup. The cast is to EntityComputedProperty because the QtyTotal Entry
            ''' was created as a computed Entry.
            ''' </summary>
            Public Shadows ReadOnly Property QtyTotal() As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Integer))
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.QtyTotal),Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Integer))))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for Description, cast with String as the value type.
            ''' </summary>
            Public Shadows ReadOnly Property Description() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Description),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for Material, cast with String as the value type.
            ''' </summary>
            Public Shadows ReadOnly Property Material() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Material),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for the MTRs flag, cast with Boolean as the value type.
            ''' </summary>
            Public Shadows ReadOnly Property MTRs() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Boolean)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.MTRs),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Boolean)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for Status, keyed by the Status Entry.
            ''' </summary>
            Public Shadows ReadOnly Property Status() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Status),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for Notes, keyed by the Notes Entry.
            ''' </summary>
            Public Shadows ReadOnly Property Notes() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Notes),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for PriceEach. The nullable value type matches both the entity
            ''' property and the Entry.
            ''' </summary>
            Public Shadows ReadOnly Property PriceEach() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal))
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.PriceEach),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal))))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for Supplier, keyed by the Supplier Entry.
            ''' </summary>
            Public Shadows ReadOnly Property Supplier() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Supplier),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Computed lookup for MTRsforReport, with String as the type to match its compute
            ''' function.
            ''' </summary>
            Public Shadows ReadOnly Property MTRsforReport() As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, String)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.MTRsforReport),Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, String)))
                End Get
            End Property
            
            ''' <summary>
            ''' Computed lookup for PriceTotal. Its Decimal type matches the non-nullable result of
            ''' PriceTotal.
            ''' </summary>
            Public Shadows ReadOnly Property PriceTotal() As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, Decimal)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.PriceTotal),Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, Decimal)))
                End Get
            End Property
            
            ''' <summary>
            ''' Storage lookup for RowVersion, typed Byte() like the entity property.
            ''' </summary>
            Public Shadows ReadOnly Property RowVersion() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Byte())
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.RowVersion),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Byte())))
                End Get
            End Property
            
            ''' <summary>
            ''' Reference lookup. The cast is to EntityReferenceProperty because Greensheet is
            ''' registered with a reference Entry.
            ''' </summary>
            Public Shadows ReadOnly Property Greensheet() As Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, DetailsClass, Greensheet)
                Get
                    Return (TryCast(MyBase.GetItem(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet),Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, DetailsClass, Greensheet)))
                End Get
            End Property
        End Class
        
        ''' <summary>
        ''' Holds one shared Entry per property. VB runs these shared field initializers in
        ''' declaration order, no later than the first read of one of them. The DetailsClass shared
        ''' constructor forces that first read through Id.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "11.0.0.0"),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Class PropertySetProperties
            
            ''' <summary>
            ''' Each Entry binds one property name to its stub and callbacks. The name string
            ''' must match the property name the details layer looks up.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Id As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Entry("Id", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Id_OnValueChanged)
            
            ''' <summary>
            ''' Storage Entry arguments come in a fixed order: property name, stub, read-only check,
            ''' validator, getter, setter and change hook. ItemID follows that order with its own
            ''' _ItemID_ callbacks.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly ItemID As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Entry("ItemID", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._ItemID_OnValueChanged)
            
            ''' <summary>
            ''' The callbacks here are shared methods passed with AddressOf. Each one must have the
            ''' signature that the Entry constructor expects for an Integer storage property, or
            ''' this line does not compile.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly QtyEa As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Entry("QtyEa", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Integer).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyEa_OnValueChanged)
            
            ''' <summary>
            ''' Computed entries take only a stub, a validator and a compute function. They have
            ''' no getter, setter or read-only check, because their value always comes from
            ''' QtyTotal_Compute.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly QtyTotal As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Integer)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Integer)).Entry("QtyTotal", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Integer)).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyTotal_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyTotal_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._QtyTotal_ComputeValue)
            
            ''' <summary>
            ''' Description's Entry. As a String storage Entry, its getter and setter take and
            ''' return String, and Nothing passes through them unchanged.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Description As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry("Description", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Description_OnValueChanged)
            
            ''' <summary>
            ''' Material's Entry, built on the same pattern as Description's, with all six callbacks
            ''' prefixed _Material_.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Material As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry("Material", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Material_OnValueChanged)
            
            ''' <summary>
            ''' MTRs' Entry, a Boolean storage Entry. Its getter callback supplies the value that
            ''' MTRsforReport_Compute tests.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly MTRs As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Boolean).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Boolean).Entry("MTRs", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Boolean).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRs_OnValueChanged)
            
            ''' <summary>
            ''' Status's Entry. Its validator callback _Status_Validate is empty, so this Entry
            ''' carries no rule.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Status As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry("Status", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Status_OnValueChanged)
            
            ''' <summary>
            ''' Notes' Entry, a String storage Entry like Description's.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Notes As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry("Notes", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Notes_OnValueChanged)
            
            ''' <summary>
            ''' PriceEach's Entry, a Nullable(Of Decimal) storage Entry. Its getter callback
            ''' supplies the price that PriceTotal_Compute checks with HasValue.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly PriceEach As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Entry("PriceEach", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, System.Nullable(Of Decimal)).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceEach_OnValueChanged)
            
            ''' <summary>
            ''' Supplier's Entry, a String storage Entry like Description's.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Supplier As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Entry("Supplier", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Supplier_OnValueChanged)
            
            ''' <summary>
            ''' A computed entry backed by MTRsforReport_Compute. It has no setter, so the text
            ''' cannot be assigned.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly MTRsforReport As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, String).Entry("MTRsforReport", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, String).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRsforReport_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRsforReport_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._MTRsforReport_ComputeValue)
            
            ''' <summary>
            ''' A computed entry backed by PriceTotal_Compute. It has no setter, so the total
            ''' cannot be assigned.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly PriceTotal As Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, Decimal).Entry = New Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, Decimal).Entry("PriceTotal", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, DetailsClass, Decimal).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceTotal_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceTotal_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._PriceTotal_ComputeValue)
            
            ''' <summary>
            ''' RowVersion's Entry registers a setter like every other storage Entry, so the value
            ''' can be written through the entity property.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly RowVersion As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Byte()).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Byte()).Entry("RowVersion", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, DetailsClass, Byte()).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._RowVersion_OnValueChanged)
            
            ''' <summary>
            ''' Reference entries also carry a core-value getter and a refresh callback, which
            ''' storage entries do not have.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Greensheet As Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, DetailsClass, Greensheet).Entry = New Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, DetailsClass, Greensheet).Entry("Greensheet", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, DetailsClass, Greensheet).Data)(AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_Stub), AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_ComputeIsReadOnly, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_Validate, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_GetCoreImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_GetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_SetImplementationValue, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_Refresh, AddressOf LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties._Greensheet_OnValueChanged)
            
            ''' <summary>
            ''' Instances carry no state, because every member of this class is shared.
            ''' </summary>
            Public Sub New()
                MyBase.New
            End Sub
            
            ''' <summary>
            ''' Gives the callback this instance's storage field for Id, so the details layer
            ''' can work on it without reflection.
            ''' </summary>
            Private Shared Sub _Id_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Integer).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                ' sf is handed on unchanged. The stub's only job is to supply d._Id.
                c.Invoke(d, d._Id, sf)
            End Sub
            
            ''' <summary>
            ''' Always False. Id can be edited like any other field here.
            ''' </summary>
            Private Shared Function _Id_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                ' The result is built as a local set to false and then returned. Nothing about e
                ' is read, so this callback never reports Id as read-only.
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' Id's validator. It receives the entity and a results builder but adds nothing, so Id
            ''' never fails validation in this class.
            ''' </summary>
            Private Shared Sub _Id_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            Private Shared Function _Id_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Integer
                ' Reads straight from the implementation entity. This is where the stored
                ' value really lives.
                Return d.ImplementationEntity.Id
            End Function
            
            ''' <summary>
            ''' Writes the value straight onto the implementation entity. This class applies no
            ''' range or uniqueness check to it.
            ''' </summary>
            Private Shared Sub _Id_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As Integer)
                d.ImplementationEntity.Id = v
            End Sub
            
            ''' <summary>
            ''' Id's change hook. It is empty, so no other property is touched when Id changes.
            ''' </summary>
            Private Shared Sub _Id_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' ItemID stub. It hands the callback this instance's _ItemID holder along with sf,
            ''' which it does not inspect.
            ''' </summary>
            Private Shared Sub _ItemID_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Decimal)).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._ItemID, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so ItemID stays editable.
            ''' </summary>
            Private Shared Function _ItemID_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' ItemID's validator is empty, so neither Nothing nor any Decimal value is flagged
            ''' here.
            ''' </summary>
            Private Shared Sub _ItemID_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Null passes straight through, so a row without an ItemID returns Nothing here.
            ''' </summary>
            Private Shared Function _ItemID_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As System.Nullable(Of Decimal)
                Return d.ImplementationEntity.ItemID
            End Function
            
            ''' <summary>
            ''' Writes Nothing as readily as a value. The nullable type allows ItemID to be cleared.
            ''' </summary>
            Private Shared Sub _ItemID_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As System.Nullable(Of Decimal))
                d.ImplementationEntity.ItemID = v
            End Sub
            
            Private Shared Sub _ItemID_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' QtyEa stub. It supplies the _QtyEa holder to the callback.
            ''' </summary>
            Private Shared Sub _QtyEa_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Integer).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._QtyEa, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so QtyEa stays editable.
            ''' </summary>
            Private Shared Function _QtyEa_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' No rules are added. Zero or negative QtyEa passes validation.
            ''' </summary>
            Private Shared Sub _QtyEa_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' This is the value that QtyEa's getter returns through EntityDetails, and the factor
            ''' that QtyTotal_Compute multiplies.
            ''' </summary>
            Private Shared Function _QtyEa_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Integer
                Return d.ImplementationEntity.QtyEa
            End Function
            
            ''' <summary>
            ''' Stores the new quantity. No code in this class recomputes QtyTotal at this point,
            ''' and _QtyEa_OnValueChanged is empty.
            ''' </summary>
            Private Shared Sub _QtyEa_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As Integer)
                d.ImplementationEntity.QtyEa = v
            End Sub
            
            Private Shared Sub _QtyEa_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Gives the callback the cached data for the computed QtyTotal.
            ''' </summary>
            Private Shared Sub _QtyTotal_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Integer)).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._QtyTotal, sf)
            End Sub
            
            ''' <summary>
            ''' No rules are added, so a null or zero QtyTotal never causes a validation error.
            ''' </summary>
            Private Shared Sub _QtyTotal_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Shared wrapper with the signature the computed Entry needs. It builds the starting
            ''' value, lets the entity's private QtyTotal_Compute fill it, and returns it.
            ''' </summary>
            Private Shared Function _QtyTotal_ComputeValue(ByVal e As GreensheetDetails) As System.Nullable(Of Integer)
                Dim result As System.Nullable(Of Integer)
                ' The result must start as an empty nullable. QtyTotal_Compute leaves it
                ' unchanged when the sheet has no detail rows, and that path then returns
                ' null.
                result = New System.Nullable(Of Integer)
                ' result is passed ByRef, so any assignment inside QtyTotal_Compute, including the
                ' null set in its Catch, lands in this local.
                e.QtyTotal_Compute(result)
                ' Example: with QtyEa 4 on a sheet with QtyOrdered 25 and at least one detail row,
                ' this returns 100. If the sheet's detail list is empty, it returns null.
                Return result
            End Function
            
            ''' <summary>
            ''' Description stub. It supplies the _Description holder.
            ''' </summary>
            Private Shared Sub _Description_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Description, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so Description stays editable.
            ''' </summary>
            Private Shared Function _Description_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' Description's validator is empty.
            ''' </summary>
            Private Shared Sub _Description_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Reads the stored text directly, so Nothing stays Nothing.
            ''' </summary>
            Private Shared Function _Description_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As String
                Return d.ImplementationEntity.Description
            End Function
            
            ''' <summary>
            ''' Writes the text straight onto the implementation entity, with no trimming or length
            ''' check here.
            ''' </summary>
            Private Shared Sub _Description_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Description = v
            End Sub
            
            ''' <summary>
            ''' Description's change hook is empty.
            ''' </summary>
            Private Shared Sub _Description_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Material stub. It supplies the _Material holder.
            ''' </summary>
            Private Shared Sub _Material_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Material, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so Material stays editable.
            ''' </summary>
            Private Shared Function _Material_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            Private Shared Sub _Material_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Reads Material from the implementation entity.
            ''' </summary>
            Private Shared Function _Material_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As String
                Return d.ImplementationEntity.Material
            End Function
            
            ''' <summary>
            ''' Writes Material onto the implementation entity, with no check here.
            ''' </summary>
            Private Shared Sub _Material_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Material = v
            End Sub
            
            Private Shared Sub _Material_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' MTRs stub. It supplies the _MTRs holder.
            ''' </summary>
            Private Shared Sub _MTRs_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Boolean).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._MTRs, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so the flag stays editable.
            ''' </summary>
            Private Shared Function _MTRs_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' MTRs' validator is empty. As a Boolean, the flag can never be null.
            ''' </summary>
            Private Shared Sub _MTRs_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            Private Shared Function _MTRs_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Boolean
                ' This is the stored flag that MTRsforReport_Compute reads through the MTRs
                ' property.
                Return d.ImplementationEntity.MTRs
            End Function
            
            ''' <summary>
            ''' Stores the flag. _MTRs_OnValueChanged is empty, so nothing here updates
            ''' MTRsforReport directly; its value always comes from MTRsforReport_Compute.
            ''' </summary>
            Private Shared Sub _MTRs_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As Boolean)
                d.ImplementationEntity.MTRs = v
            End Sub
            
            Private Shared Sub _MTRs_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Status stub. It supplies the _Status holder.
            ''' </summary>
            Private Shared Sub _Status_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Status, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so Status stays editable.
            ''' </summary>
            Private Shared Function _Status_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            Private Shared Sub _Status_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Reads Status from the implementation entity.
            ''' </summary>
            Private Shared Function _Status_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As String
                Return d.ImplementationEntity.Status
            End Function
            
            ''' <summary>
            ''' Writes Status onto the implementation entity, with no check on allowed values here.
            ''' </summary>
            Private Shared Sub _Status_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Status = v
            End Sub
            
            Private Shared Sub _Status_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Notes stub. It supplies the _Notes holder.
            ''' </summary>
            Private Shared Sub _Notes_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Notes, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so Notes stays editable.
            ''' </summary>
            Private Shared Function _Notes_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            Private Shared Sub _Notes_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Reads Notes from the implementation entity.
            ''' </summary>
            Private Shared Function _Notes_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As String
                Return d.ImplementationEntity.Notes
            End Function
            
            ''' <summary>
            ''' Writes Notes onto the implementation entity.
            ''' </summary>
            Private Shared Sub _Notes_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Notes = v
            End Sub
            
            Private Shared Sub _Notes_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' PriceEach stub. It supplies the _PriceEach holder.
            ''' </summary>
            Private Shared Sub _PriceEach_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, System.Nullable(Of Decimal)).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._PriceEach, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so the price stays editable.
            ''' </summary>
            Private Shared Function _PriceEach_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' No rules are added. A null or negative PriceEach passes validation.
            ''' </summary>
            Private Shared Sub _PriceEach_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' When this returns Nothing, PriceTotal_Compute skips its product.
            ''' </summary>
            Private Shared Function _PriceEach_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As System.Nullable(Of Decimal)
                Return d.ImplementationEntity.PriceEach
            End Function
            
            ''' <summary>
            ''' Clearing the price by writing Nothing is allowed, and PriceTotal then reads 0.
            ''' </summary>
            Private Shared Sub _PriceEach_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As System.Nullable(Of Decimal))
                d.ImplementationEntity.PriceEach = v
            End Sub
            
            Private Shared Sub _PriceEach_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Supplier stub. It supplies the _Supplier holder.
            ''' </summary>
            Private Shared Sub _Supplier_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Supplier, sf)
            End Sub
            
            ''' <summary>
            ''' Returns false for every entity, so Supplier stays editable.
            ''' </summary>
            Private Shared Function _Supplier_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            Private Shared Sub _Supplier_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Reads Supplier from the implementation entity.
            ''' </summary>
            Private Shared Function _Supplier_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As String
                Return d.ImplementationEntity.Supplier
            End Function
            
            ''' <summary>
            ''' Writes Supplier onto the implementation entity.
            ''' </summary>
            Private Shared Sub _Supplier_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Supplier = v
            End Sub
            
            Private Shared Sub _Supplier_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' MTRsforReport stub. It supplies the computed _MTRsforReport holder.
            ''' </summary>
            Private Shared Sub _MTRsforReport_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, String).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._MTRsforReport, sf)
            End Sub
            
            ''' <summary>
            ''' MTRsforReport's validator is empty, so a Nothing report text is not an error.
            ''' </summary>
            Private Shared Sub _MTRsforReport_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            Private Shared Function _MTRsforReport_ComputeValue(ByVal e As GreensheetDetails) As String
                ' The result starts at Nothing, so the report text is empty unless
                ' MTRsforReport_Compute sets it.
                Dim result As String = Nothing
                ' ByRef call. The entity's private method overwrites result in both of its
                ' branches.
                e.MTRsforReport_Compute(result)
                ' Example: MTRs True returns the fixed report text, and MTRs False returns
                ' Nothing.
                Return result
            End Function
            
            ''' <summary>
            ''' PriceTotal stub. It supplies the computed _PriceTotal holder.
            ''' </summary>
            Private Shared Sub _PriceTotal_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityComputedProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Decimal).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._PriceTotal, sf)
            End Sub
            
            ''' <summary>
            ''' PriceTotal's validator is empty, so a total of 0 is not an error.
            ''' </summary>
            Private Shared Sub _PriceTotal_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            Private Shared Function _PriceTotal_ComputeValue(ByVal e As GreensheetDetails) As Decimal
                Dim result As Decimal
                ' The result starts at zero, the default Decimal. This is the PriceTotal
                ' returned whenever PriceTotal_Compute skips its assignment.
                result = Nothing
                ' ByRef call. PriceTotal_Compute writes result only when QtyTotal and PriceEach
                ' both have values.
                e.PriceTotal_Compute(result)
                ' Example: QtyTotal 12 and PriceEach 0.75 return 9.00. If PriceEach is Nothing,
                ' this returns 0.
                Return result
            End Function
            
            ''' <summary>
            ''' RowVersion stub. It supplies the _RowVersion holder.
            ''' </summary>
            Private Shared Sub _RowVersion_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Byte()).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._RowVersion, sf)
            End Sub
            
            ''' <summary>
            ''' Always False. RowVersion is writable through the entity.
            ''' </summary>
            Private Shared Function _RowVersion_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' RowVersion's validator is empty.
            ''' </summary>
            Private Shared Sub _RowVersion_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Returns the Byte() held by the implementation entity.
            ''' </summary>
            Private Shared Function _RowVersion_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Byte()
                Return d.ImplementationEntity.RowVersion
            End Function
            
            ''' <summary>
            ''' Stores the given Byte() on the implementation entity.
            ''' </summary>
            Private Shared Sub _RowVersion_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As Byte())
                d.ImplementationEntity.RowVersion = v
            End Sub
            
            ''' <summary>
            ''' RowVersion's change hook is empty.
            ''' </summary>
            Private Shared Sub _RowVersion_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
            
            ''' <summary>
            ''' Greensheet stub. It supplies the reference holder _Greensheet.
            ''' </summary>
            Private Shared Sub _Greensheet_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of GreensheetDetails.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityReferenceProperty(Of GreensheetDetails, GreensheetDetails.DetailsClass, Greensheet).Data), ByVal d As GreensheetDetails.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Greensheet, sf)
            End Sub
            
            ''' <summary>
            ''' Always False. The parent sheet can be reassigned.
            ''' </summary>
            Private Shared Function _Greensheet_ComputeIsReadOnly(ByVal e As GreensheetDetails) As Boolean
                Dim result As Boolean = false
                Return result
            End Function
            
            ''' <summary>
            ''' No rule requires a parent, so a row with no Greensheet passes this validator.
            ''' </summary>
            Private Shared Sub _Greensheet_Validate(ByVal e As GreensheetDetails, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub
            
            ''' <summary>
            ''' Returns the raw implementation of the parent, not a Greensheet. Code that needs
            ''' the entity should use _Greensheet_GetImplementationValue.
            ''' </summary>
            Private Shared Function _Greensheet_GetCoreImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Microsoft.LightSwitch.Internal.IEntityImplementation
                Return d.ImplementationEntity.Greensheet
            End Function
            
            ''' <summary>
            ''' Passes the Entry and this instance's _Greensheet holder, with Greensheet and its
            ''' DetailsClass as type arguments, so that the details layer can return the parent as a
            ''' Greensheet object.
            ''' </summary>
            Private Shared Function _Greensheet_GetImplementationValue(ByVal d As GreensheetDetails.DetailsClass) As Greensheet
                Return d.GetImplementationValue(Of Greensheet, Greensheet.DetailsClass)(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet, d._Greensheet)
            End Function
            
            Private Shared Sub _Greensheet_SetImplementationValue(ByVal d As GreensheetDetails.DetailsClass, ByVal v As Greensheet)
                ' The lambda stores the parent's implementation entity on this row's
                ' implementation. The details layer handles the wrapper and the change
                ' tracking.
                d.SetImplementationValue(Of Greensheet, Greensheet.DetailsClass)(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet, d._Greensheet, Sub(i As GreensheetDetails.DetailsClass.IImplementation, ev As Microsoft.LightSwitch.Internal.IEntityImplementation) i.Greensheet = ev, v)
            End Sub
            
            Private Shared Sub _Greensheet_Refresh(ByVal d As GreensheetDetails.DetailsClass)
                ' Reloads the parent reference into the _Greensheet field, so a value read
                ' later reflects the current relationship.
                d.RefreshNavigationProperty(Of Greensheet)(LightSwitchApplication.GreensheetDetails.DetailsClass.PropertySetProperties.Greensheet, d._Greensheet)
            End Sub
            
            ''' <summary>
            ''' Greensheet's change hook is empty, so changing the parent runs no extra code in this
            ''' class.
            ''' </summary>
            Private Shared Sub _Greensheet_OnValueChanged(ByVal e As GreensheetDetails)
            End Sub
        End Class
        
        ''' <summary>
        ''' Lists only the stored fields. The three computed values have no storage member, so
        ''' they cannot be persisted or set directly.
        ''' </summary>
        Public Interface IImplementation
            Inherits Microsoft.LightSwitch.Internal.IEntityImplementation
            
            ''' <summary>
            ''' The members below are the stored columns that the _X_GetImplementationValue and
            ''' _X_SetImplementationValue callbacks read and write through ImplementationEntity.
            ''' Each member's type matches the entity property of the same name.
            ''' </summary>
            Property Id() As Integer
            
            Property ItemID() As System.Nullable(Of Decimal)
            
            ''' <summary>
            ''' Integer, like the entity's QtyEa, so the implementation can never hand back a null
            ''' quantity.
            ''' </summary>
            Property QtyEa() As Integer
            
            Property Description() As String
            
            Property Material() As String
            
            ''' <summary>
            ''' Boolean, like the entity's MTRs flag, which drives MTRsforReport.
            ''' </summary>
            Property MTRs() As Boolean
            
            Property Status() As String
            
            Property Notes() As String
            
            ''' <summary>
            ''' Nullable(Of Decimal), so the implementation can hold a missing price.
            ''' </summary>
            Property PriceEach() As System.Nullable(Of Decimal)
            
            Property Supplier() As String
            
            ''' <summary>
            ''' Byte(), passed as is by the RowVersion callbacks.
            ''' </summary>
            Property RowVersion() As Byte()
            
            ''' <summary>
            ''' Holds the parent as its implementation entity, not as the Greensheet wrapper.
            ''' The Greensheet accessors in PropertySetProperties convert between the two.
            ''' </summary>
            Property Greensheet() As Microsoft.LightSwitch.Internal.IEntityImplementation
            
        End Interface
    End Class
End Class

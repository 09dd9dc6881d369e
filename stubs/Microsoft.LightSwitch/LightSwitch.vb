' Stand-in for the LightSwitch runtime, which no registry serves: the application and
' validation types the project's entities build on. Data lives in memory only.
Imports System.ComponentModel.DataAnnotations

Namespace Microsoft.LightSwitch

    Public Interface IApplication(Of TDataWorkspace)
        Function CreateDataWorkspace() As TDataWorkspace
    End Interface

    ''' <summary>
    ''' A query over entities that LINQ can filter or page before it is read.
    ''' </summary>
    Public Interface IDataServiceQueryable(Of T)
        Inherits IQueryable(Of T)
    End Interface

    ''' <summary>
    ''' Collects the errors that an entity's Validate hooks report, each naming the property
    ''' being validated when it was added.
    ''' </summary>
    Public NotInheritable Class EntityValidationResultsBuilder
        Friend PropertyName As String
        Friend ReadOnly Results As New List(Of ValidationResult)

        Public Sub AddPropertyError(message As String)
            Results.Add(New ValidationResult(message, {PropertyName}))
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by SaveChanges when an entity has errors that it may not be saved with.
    ''' </summary>
    Public Class ValidationException
        Inherits Exception

        Public Sub New(results As IReadOnlyList(Of ValidationResult))
            MyBase.New(String.Join(Environment.NewLine, results.Select(Function(r) r.ErrorMessage)))
            ValidationResults = results
        End Sub

        Public ReadOnly Property ValidationResults As IReadOnlyList(Of ValidationResult)
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Internal

    ''' <summary>
    ''' Marks the objects that hold an entity's stored values.
    ''' </summary>
    Public Interface IEntityImplementation
    End Interface

End Namespace

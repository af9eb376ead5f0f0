' Data contract that moves a batch of claim error code records between client and service together
' with session and status information: the current records, a separate array of deleted entries,
' messages from the service and a disconnected flag.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough(), _
     DataContract(Name:="ClaimErrorCodeReadonlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
    Public Class ClaimErrorCodeReadonlyDatasetEntity
        Implements IExtensibleDataObject

        Private extensionDataField As ExtensionDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Deleted records travel in their own array, so the receiver can tell removals apart from
        ''' the records still present in the main list.
        ''' </summary>
        <DataMember()> _
        Public Property ClaimErrorCodeReadonlyDeletedList As ClaimErrorCodeReadonly()

        <DataMember()> _
        Public Property ClaimErrorCodeReadonlyList As ClaimErrorCodeReadonly()

        <DataMember()> _
        Public Property Disconnected As Boolean

        <DataMember()> _
        Public Property ServiceMessages As String()

        <DataMember()> _
        Public Property SessionID As System.Guid
    End Class
End Namespace

' Data contract that carries an error reported by the service: an error id, message, source, stack
' trace and an array of exception strings. Implementing IExtensibleDataObject keeps contract
' members this class does not declare, so they survive a round trip.
Imports System.Runtime.Serialization

Namespace Services.Base.BusinessObjects
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough(), _
     DataContract(Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")> _
    Public Class TALMEBEXServiceException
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

        <DataMember()> _
        Public Property ErrorId As Integer

        <DataMember()> _
        Public Property Exceptions As String()

        <DataMember()> _
        Public Property Message As String

        <DataMember()> _
        Public Property Source As String

        <DataMember()> _
        Public Property StackTrace As String
    End Class
End Namespace

' Base data contract for the system administration business objects, carrying isChanged and isNew
' flags that record an object's edit state. The KnownType list tells the serializer which concrete
' types may appear where this class is declared, so a member typed as this class can carry any of
' the listed types. Unknown members are kept in ExtensionData.
Imports System.Runtime.Serialization

Namespace Services.Base.BusinessObjects
    ''' <summary>
    ''' A type sent through a member declared as this class must appear in this list, or the
    ''' serializer rejects it on deserialization.
    ''' </summary>
    <KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeReadonly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCode)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionReadonly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorReference)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Institution)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorPeerGroupWeight)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorPeerGroupGeography)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorPeerGroupCalcRange)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorRiskType)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusChangeCode)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCode)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationType)), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="WICBusinessObject", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")> _
    Public Class WICBusinessObject
        Implements IExtensibleDataObject

        ''' <summary>
        ''' Holds members from the incoming payload that this class has no property for, so they are
        ''' written back out when the object is serialized again.
        ''' </summary>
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
        ''' Data member names default to the property name, so the lowercase spelling is part of the
        ''' wire contract and must match the other side.
        ''' </summary>
        <DataMember()> _
        Public Property isChanged As Boolean

        <DataMember()> _
        Public Property isNew As Boolean
    End Class
End Namespace

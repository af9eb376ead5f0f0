' Provides a WCF client for the ISystemAdminVendorManagementService contract, together with the
' data contract classes it exchanges. Every Get method sends a session Guid through the ClientBase
' channel and returns a dataset entity. Every Save method sends a dataset entity and returns the
' entity the service replies with, and takes no separate session argument. ClientBase opens the
' channel on the first call, and disposing the client, for instance at the end of a Using block,
' closes it or aborts it when faulted. The contract classes are property bags whose DataMember
' properties read and write private backing fields; HighRiskDatasetEntity holds arrays of
' VendorRiskType, and VendorStatusCode holds arrays of VendorStatusChangeCode.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace SystemAdminVMService
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Partial Public Class SystemAdminVendorManagementServiceClient
    Inherits System.ServiceModel.ClientBase(Of ISystemAdminVendorManagementService)
    Implements ISystemAdminVendorManagementService, System.IDisposable
    
    ''' <summary>
    ''' Reads the single endpoint configured for ISystemAdminVendorManagementService from the
    ''' application configuration; ClientBase throws InvalidOperationException when there is no such
    ''' endpoint or when there are several.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Selects the endpoint element by its name attribute, which is needed as soon as the
    ''' configuration lists more than one endpoint for this contract.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Takes the binding and behaviors from the named endpoint but sends to the given address
    ''' string, so one configuration entry can target different servers; a string that is not a
    ''' valid absolute URI makes construction throw.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Works like the string overload, but an EndpointAddress can also carry an endpoint identity
    ''' and address headers that a plain URI string cannot.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Builds the client from code alone and reads no configuration; the binding has to match the
    ''' one the service exposes, or the first call fails.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Each method below only forwards its argument to the operation of the same name on the
    ''' channel. ClientBase creates and opens that channel on the first call, so connection errors
    ''' surface there rather than in the constructor. A communication failure leaves the client
    ''' faulted, which Dispose handles by aborting.
    ''' </summary>
    Public Function GetHighRisk(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity Implements ISystemAdminVendorManagementService.GetHighRisk
        Return MyBase.Channel.GetHighRisk(sessionId)
    End Function
    
    ''' <summary>
    ''' Takes no session Guid, unlike the Get methods, because HighRiskDatasetEntity carries its own
    ''' SessionID. The reply is deserialized into a new object, so the entity passed in is not
    ''' updated, and the caller has to use the returned entity to see the service's result.
    ''' </summary>
    Public Function SaveHighRisk(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity Implements ISystemAdminVendorManagementService.SaveHighRisk
        Return MyBase.Channel.SaveHighRisk(entity)
    End Function
    
    ''' <summary>
    ''' The violations, status code, peer group, institution and claim error code operations follow
    ''' the same pattern: a Get keyed by a session Guid, and a Save whose argument and result share
    ''' one dataset type.
    ''' </summary>
    Public Function GetVendorViolations(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity Implements ISystemAdminVendorManagementService.GetVendorViolations
        Return MyBase.Channel.GetVendorViolations(sessionId)
    End Function
    
    Public Function SaveVendorViolations(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity Implements ISystemAdminVendorManagementService.SaveVendorViolations
        Return MyBase.Channel.SaveVendorViolations(entity)
    End Function
    
    Public Function GetVendorStatusCode(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity Implements ISystemAdminVendorManagementService.GetVendorStatusCode
        Return MyBase.Channel.GetVendorStatusCode(sessionId)
    End Function
    
    Public Function SaveVendorStatusCode(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity Implements ISystemAdminVendorManagementService.SaveVendorStatusCode
        Return MyBase.Channel.SaveVendorStatusCode(entity)
    End Function
    
    ''' <summary>
    ''' Min/max ranges and weight factors are read by two separate operations and written by two
    ''' separate Saves, so a caller that changes both needs two Save calls.
    ''' </summary>
    Public Function GetPeerGroupMinMax(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity Implements ISystemAdminVendorManagementService.GetPeerGroupMinMax
        Return MyBase.Channel.GetPeerGroupMinMax(sessionId)
    End Function
    
    Public Function GetPeerGroupWeightFactors(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVendorManagementService.GetPeerGroupWeightFactors
        Return MyBase.Channel.GetPeerGroupWeightFactors(sessionId)
    End Function
    
    Public Function SavePeerGroupMinMax(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity Implements ISystemAdminVendorManagementService.SavePeerGroupMinMax
        Return MyBase.Channel.SavePeerGroupMinMax(entity)
    End Function
    
    Public Function SavePeerGroupWeightFactors(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVendorManagementService.SavePeerGroupWeightFactors
        Return MyBase.Channel.SavePeerGroupWeightFactors(entity)
    End Function
    
    Public Function GetInstitutions(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity Implements ISystemAdminVendorManagementService.GetInstitutions
        Return MyBase.Channel.GetInstitutions(sessionId)
    End Function
    
    Public Function SaveInstitutions(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity Implements ISystemAdminVendorManagementService.SaveInstitutions
        Return MyBase.Channel.SaveInstitutions(entity)
    End Function
    
    ''' <summary>
    ''' ClaimErrorCodeDatasetEntity is a different type from the ClaimErrorCodeReadonlyDatasetEntity
    ''' returned by GetClaimErrorCodesReadOnly, so the result of the read-only call cannot be passed
    ''' to SaveClaimErrorCodes.
    ''' </summary>
    Public Function GetClaimErrorCodes(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity Implements ISystemAdminVendorManagementService.GetClaimErrorCodes
        Return MyBase.Channel.GetClaimErrorCodes(sessionId)
    End Function
    
    Public Function SaveClaimErrorCodes(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity Implements ISystemAdminVendorManagementService.SaveClaimErrorCodes
        Return MyBase.Channel.SaveClaimErrorCodes(entity)
    End Function
    
    ''' <summary>
    ''' Has no Save counterpart in this client, just like GetClaimErrorCodesReadOnly, so an
    ''' InstitutionReadonlyDatasetEntity can be fetched but cannot be sent back through these
    ''' operations.
    ''' </summary>
    Public Function GetInstitutionsReadOnly(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionReadonlyDatasetEntity Implements ISystemAdminVendorManagementService.GetInstitutionsReadOnly
        Return MyBase.Channel.GetInstitutionsReadOnly(sessionId)
    End Function
    
    Public Function GetClaimErrorCodesReadOnly(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeReadonlyDatasetEntity Implements ISystemAdminVendorManagementService.GetClaimErrorCodesReadOnly
        Return MyBase.Channel.GetClaimErrorCodesReadOnly(sessionId)
    End Function
    
    ''' <summary>
    ''' Ends a Using block: a faulted client is aborted, since closing it would throw and replace the
    ''' exception of the call that failed.
    ''' </summary>
    Private Sub Dispose() Implements System.IDisposable.Dispose
        If MyBase.State = System.ServiceModel.CommunicationState.Faulted Then MyBase.Abort() Else MyBase.Close()
    End Sub
End Class
End Namespace

Namespace Services.SystemAdministration.BusinessObjects
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="HighRiskDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busines"& _ 
        "sObjects")>  _
    Partial Public Class HighRiskDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' The DataContractSerializer fills this with any incoming elements that match no
        ''' DataMember of the class and writes them back on the next send. As a result, members
        ''' added by a newer service survive a Get followed by a Save instead of being dropped.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Carries an Exception inside the contract itself, so an error can arrive in a regular
        ''' reply rather than as a fault; the client methods return the entity without looking at
        ''' this member.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        ''' <summary>
        ''' This is the only session value that SaveHighRisk sends, since that operation takes the
        ''' entity alone.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' A second VendorRiskType array alongside VendorRiskTypeListField. Both default to Nothing
        ''' and are serialized independently, so putting an item in one array does not remove it
        ''' from the other.
        ''' </summary>
        Private VendorRiskTypeDeletedListField() As VendorRiskType
        
        Private VendorRiskTypeListField() As VendorRiskType
        
        '''<summary>
        '''Gets or sets the structure used by the serialization engine to store data not explicitly typed in the data structure. 
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name or Order arguments, each DataMember is sent under its property name and in
        ''' alphabetical order, so renaming a property changes the wire format and breaks the match
        ''' with the service. IsRequired defaults to False, so a missing element leaves the field at
        ''' its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An array left as Nothing is written as a nil element and read back as Nothing, which is
        ''' distinct from an empty array; code that reads either list has to handle both cases.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorRiskTypeDeletedList() As VendorRiskType()
            Get
                Return Me.VendorRiskTypeDeletedListField
            End Get
            Set
                Me.VendorRiskTypeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorRiskTypeList() As VendorRiskType()
            Get
                ' Returns the stored array itself, so changing an element through it changes what
                ' this entity will send on the next Save.
                Return Me.VendorRiskTypeListField
            End Get
            Set
                Me.VendorRiskTypeListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorRiskType", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO"& _ 
        "bjects")>  _
    Partial Public Class VendorRiskType
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Nullable, unlike the Byte DisplaySeqNr of VendorStatusCode and VendorStatusChangeCode,
        ''' so an absent sequence reads as Nothing instead of 0; a value that is set lies between 0
        ''' and 255.
        ''' </summary>
        Private DisplaySeqNrField As System.Nullable(Of Byte)
        
        ''' <summary>
        ''' Nothing here means no weight was supplied, which a reader must keep apart from a weight
        ''' of 0; when set, the value fits the Integer range up to 2147483647.
        ''' </summary>
        Private FactorWeightField As System.Nullable(Of Integer)
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' A plain Date, so an unset value is the type's default rather than Nothing. The
        ''' serializer writes the value's Kind into the text: a UTC value is marked Z and a local
        ''' one gets an offset, while an Unspecified one carries no zone.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private NameField As String
        
        ''' <summary>
        ''' Decimal avoids binary rounding, so a weight such as 0.1 is held exactly and 0.1 + 0.2
        ''' gives exactly 0.3; Nothing means the weight is absent.
        ''' </summary>
        Private QueryWeightField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Status and TIPRiskCd are free strings; the setters accept any value, including Nothing,
        ''' and no code in this class checks them against a list.
        ''' </summary>
        Private StatusField As String
        
        Private TIPRiskCdField As String
        
        ''' <summary>
        ''' Unlike HighRiskDatasetEntity, VendorRiskType and the other item classes here inherit
        ''' WICBusinessObject and declare no ExtensionData of their own.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplaySeqNr() As System.Nullable(Of Byte)
            Get
                Return Me.DisplaySeqNrField
            End Get
            Set
                Me.DisplaySeqNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FactorWeight() As System.Nullable(Of Integer)
            Get
                Return Me.FactorWeightField
            End Get
            Set
                Me.FactorWeightField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID, InsertDt and InsertStfpID appear with these names and types in every contract class
        ''' of this namespace except HighRiskDatasetEntity.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QueryWeight() As System.Nullable(Of Decimal)
            Get
                Return Me.QueryWeightField
            End Get
            Set
                Me.QueryWeightField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIPRiskCd() As String
            Get
                Return Me.TIPRiskCdField
            End Get
            Set
                Me.TIPRiskCdField = value
            End Set
        End Property
    End Class
    
End Namespace
Namespace Services.SystemAdministration.BusinessObjects
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorViolationType", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bus"& _ 
        "inessObjects")>  _
    Partial Public Class VendorViolationType
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Each DataContract Namespace argument is made of two literals joined with &amp;, which
        ''' form one constant string, so where the string is split does not matter. Name and
        ''' Namespace together must match the service's contract, or the element is not recognized.
        ''' </summary>
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private NameField As String
        
        ''' <summary>
        ''' A Short, so values run from -32768 to 32767, and a larger number in a message fails
        ''' during deserialization. It is not nullable, so an element missing from the message
        ''' leaves it at 0.
        ''' </summary>
        Private SanctionPtsField As Short
        
        Private StatusField As String
        
        ''' <summary>
        ''' ViolationCategoryCd and ViolationTypeCd are separate strings, and nothing in this class
        ''' ties a type code to its category.
        ''' </summary>
        Private ViolationCategoryCdField As String
        
        Private ViolationTypeCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SanctionPts() As Short
            Get
                Return Me.SanctionPtsField
            End Get
            Set
                Me.SanctionPtsField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ViolationCategoryCd() As String
            Get
                Return Me.ViolationCategoryCdField
            End Get
            Set
                Me.ViolationCategoryCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ViolationTypeCd() As String
            Get
                Return Me.ViolationTypeCdField
            End Get
            Set
                Me.ViolationTypeCdField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorStatusCode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busine"& _ 
        "ssObjects")>  _
    Partial Public Class VendorStatusCode
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' A plain Byte, so every VendorStatusCode has a sequence number from 0 to 255, with 0 when
        ''' none was sent; a value above 255 cannot be stored and fails during deserialization.
        ''' </summary>
        Private DisplaySeqNrField As Byte
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' This class keeps only the insert audit pair; unlike VendorRiskType and
        ''' VendorViolationType, it has no ModifyDt or ModifyStfpID members.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Booleans default to False, so for SendToBankIn and VendorPayIn an element missing from a
        ''' message reads as False rather than as unknown.
        ''' </summary>
        Private SendToBankInField As Boolean
        
        Private StatusField As String
        
        Private StatusCodeDcField As String
        
        Private VendorPayInField As Boolean
        
        Private VendorStatusCdField As String
        
        ''' <summary>
        ''' Pairs with VendorStatusChangeCodeListField in the same way the two VendorRiskType arrays
        ''' pair in HighRiskDatasetEntity. Each VendorStatusCode carries its own pair, so change
        ''' codes travel nested under their parent object rather than in one flat list.
        ''' </summary>
        Private VendorStatusChangeCodeDeletedListField() As VendorStatusChangeCode
        
        Private VendorStatusChangeCodeListField() As VendorStatusChangeCode
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplaySeqNr() As Byte
            Get
                Return Me.DisplaySeqNrField
            End Get
            Set
                Me.DisplaySeqNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendToBankIn() As Boolean
            Get
                Return Me.SendToBankInField
            End Get
            Set
                Me.SendToBankInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatusCodeDc() As String
            Get
                Return Me.StatusCodeDcField
            End Get
            Set
                Me.StatusCodeDcField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPayIn() As Boolean
            Get
                Return Me.VendorPayInField
            End Get
            Set
                Me.VendorPayInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorStatusCd() As String
            Get
                Return Me.VendorStatusCdField
            End Get
            Set
                Me.VendorStatusCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorStatusChangeCodeDeletedList() As VendorStatusChangeCode()
            Get
                Return Me.VendorStatusChangeCodeDeletedListField
            End Get
            Set
                Me.VendorStatusChangeCodeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorStatusChangeCodeList() As VendorStatusChangeCode()
            Get
                Return Me.VendorStatusChangeCodeListField
            End Get
            Set
                Me.VendorStatusChangeCodeListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorStatusChangeCode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
        "usinessObjects")>  _
    Partial Public Class VendorStatusChangeCode
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' A Boolean with no Nothing state, so a change code received without this element reads as
        ''' False.
        ''' </summary>
        Private CanEditInField As Boolean
        
        Private ChangeStatusCdField As String
        
        Private ChangeStatusCodeDcField As String
        
        ''' <summary>
        ''' A Byte like the DisplaySeqNr of VendorStatusCode, limited to 0 through 255 and 0 when
        ''' absent.
        ''' </summary>
        Private DisplaySeqNrField As Byte
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private StatusField As String
        
        ''' <summary>
        ''' A second Guid beside ID; this class itself sets no link between the two or to any
        ''' VendorStatusCode.
        ''' </summary>
        Private VSC_IDField As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CanEditIn() As Boolean
            Get
                Return Me.CanEditInField
            End Get
            Set
                Me.CanEditInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ChangeStatusCd() As String
            Get
                Return Me.ChangeStatusCdField
            End Get
            Set
                Me.ChangeStatusCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ChangeStatusCodeDc() As String
            Get
                Return Me.ChangeStatusCodeDcField
            End Get
            Set
                Me.ChangeStatusCodeDcField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplaySeqNr() As Byte
            Get
                Return Me.DisplaySeqNrField
            End Get
            Set
                Me.DisplaySeqNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VSC_ID() As System.Guid
            Get
                Return Me.VSC_IDField
            End Get
            Set
                Me.VSC_IDField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorPeerGroupCalcRange", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration."& _ 
        "BusinessObjects")>  _
    Partial Public Class VendorPeerGroupCalcRange
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' MaxValue and MinValue are independent Decimal fields: the setters accept any pair, so a
        ''' MinValue greater than MaxValue is not rejected here, and a value that was never sent
        ''' reads as 0.
        ''' </summary>
        Private MaxValueField As Decimal
        
        Private MinValueField As Decimal
        
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private PGStoreTypeCdField As String
        
        ''' <summary>
        ''' Appears with the same name and Guid type in VendorPeerGroupGeography.
        ''' </summary>
        Private PG_IDField As System.Guid
        
        ''' <summary>
        ''' RangeTypeCd, PGStoreTypeCd and StoreStructureCd are plain strings that the setters store
        ''' unchecked, including Nothing.
        ''' </summary>
        Private RangeTypeCdField As String
        
        Private StatusField As String
        
        Private StoreStructureCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MaxValue() As Decimal
            Get
                Return Me.MaxValueField
            End Get
            Set
                Me.MaxValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MinValue() As Decimal
            Get
                Return Me.MinValueField
            End Get
            Set
                Me.MinValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PGStoreTypeCd() As String
            Get
                Return Me.PGStoreTypeCdField
            End Get
            Set
                Me.PGStoreTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PG_ID() As System.Guid
            Get
                Return Me.PG_IDField
            End Get
            Set
                Me.PG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RangeTypeCd() As String
            Get
                Return Me.RangeTypeCdField
            End Get
            Set
                Me.RangeTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StoreStructureCd() As String
            Get
                Return Me.StoreStructureCdField
            End Get
            Set
                Me.StoreStructureCdField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorPeerGroupGeography", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration."& _ 
        "BusinessObjects")>  _
    Partial Public Class VendorPeerGroupGeography
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' CalcValueCd and GeographyTypeCd are plain strings, like the code members of the other
        ''' classes, and are not checked here.
        ''' </summary>
        Private CalcValueCdField As String
        
        Private GeographyTypeCdField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Like VendorStatusCode, this class has only the insert audit pair and no ModifyDt or
        ''' ModifyStfpID.
        ''' </summary>
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private PG_IDField As System.Guid
        
        Private StatusField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CalcValueCd() As String
            Get
                Return Me.CalcValueCdField
            End Get
            Set
                Me.CalcValueCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GeographyTypeCd() As String
            Get
                Return Me.GeographyTypeCdField
            End Get
            Set
                Me.GeographyTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PG_ID() As System.Guid
            Get
                Return Me.PG_IDField
            End Get
            Set
                Me.PG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                ' As in every class here, the setter stores the value with no check and no change
                ' notification, so assigning Status updates nothing else on the object.
                Me.StatusField = value
            End Set
        End Property
    End Class
    
End Namespace

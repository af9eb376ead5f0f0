''' <summary>
''' Declares the client-side WCF service contract for vendor-management administration: paired
''' Get/Save operations over several dataset entities, plus two read-only Gets with no Save
''' counterpart. Each Get sends only a session Guid and receives a dataset entity. Each Save sends a
''' dataset entity and receives one of the same type back, so an entity from a Get can be edited and
''' passed straight to its Save. Every operation is synchronous request-reply and declares the same
''' fault type. ConfigurationName is the value the contract attribute of a client endpoint in
''' configuration must use to bind to this interface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ISystemAdminVendorManagementService")>  _
Public Interface ISystemAdminVendorManagementService
    
    ''' <summary>
    ''' Action and ReplyAction must match the server's values exactly, because WCF dispatches
    ''' messages by these URIs. tempuri.org is WCF's default namespace and both ends use it
    ''' unchanged. The FaultContract lets a server-side TALMEBEXServiceException reach the caller as
    ''' FaultException(Of TALMEBEXServiceException). Its Name and Namespace must match the server's
    ''' data contract, or the caller only sees an untyped fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetHighRisk", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetHighRiskResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetHighRiskTALMEBEXServiceExceptionF"& _ 
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetHighRisk(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity
    
    ''' <summary>
    ''' The entity travels by value and the result is a separately deserialized instance. The
    ''' argument is never updated in place, so a caller must keep the returned entity to see
    ''' anything the server changed. Unlike GetHighRisk, this operation has no session Guid
    ''' parameter.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveHighRisk", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SaveHighRiskResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveHighRiskTALMEBEXServiceExceptionF"& _ 
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveHighRisk(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.HighRiskDatasetEntity
    
    ''' <summary>
    ''' The Action strings are split with &amp; _ only to keep lines short. WCF compares the joined
    ''' value, so "...GetVendorViolationsTALMEBEXService" &amp; "ExceptionFault" yields
    ''' ".../GetVendorViolationsTALMEBEXServiceExceptionFault". Dropping or doubling a character at
    ''' a split stops this fault from matching, and the caller would not receive the typed fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorViolations", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorViolationsResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorViolationsTALMEBEXService"& _ 
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetVendorViolations(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity
    
    ''' <summary>
    ''' The ReplyAction joins "...SaveVendorViolationsResp" &amp; "onse" into
    ''' ".../SaveVendorViolationsResponse", which is the Action URI plus "Response". A reply message
    ''' whose action differs from this string is not accepted as this operation's reply.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorViolations", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorViolationsResp"& _ 
        "onse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorViolationsTALMEBEXService"& _ 
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveVendorViolations(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorViolationsDatasetEntity
    
    ''' <summary>
    ''' The session goes only as an ordinary argument, and nothing in the contract requires a WCF
    ''' session. Each Get is therefore self-contained, and any check of the Guid happens wherever
    ''' the server handles it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorStatusCode", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorStatusCodeRe"& _ 
        "sponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetVendorStatusCodeTALMEBEXService"& _ 
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetVendorStatusCode(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity
    
    ''' <summary>
    ''' Parameter names become element names in the message body. Renaming entity here, or sessionId
    ''' on a Get, changes the wire format even though the Action stays the same, and the server
    ''' would no longer match the argument.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorStatusCode", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorStatusCodeRe"& _ 
        "sponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveVendorStatusCodeTALMEBEXService"& _ 
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveVendorStatusCode(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorStatusCodeDatasetEntity
    
    ''' <summary>
    ''' The method name also supplies the request and response wrapper element names
    ''' (GetPeerGroupMinMax / GetPeerGroupMinMaxResponse). Renaming the method changes the message
    ''' even with Action pinned. The "Peergroup" spelling of the result type does not matter on the
    ''' wire, because the data contract name is what matters there.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupMinMax", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupMinMaxResp"& _ 
        "onse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupMinMaxTALMEBEXServiceE"& _ 
        "xceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetPeerGroupMinMax(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity
    
    ''' <summary>
    ''' This fault Action uses a different stem from the TALMEBEX-named fault Actions on most other
    ''' operations. Fault matching compares this exact string with the server's, so keep it as
    ''' written rather than aligning it with its neighbours. The fault Name and Namespace are still
    ''' the shared ones.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupWeightFactors", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupWeight"& _ 
        "FactorsResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetPeerGroupWeightFactorsMPSCS"& _ 
        "erviceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetPeerGroupWeightFactors(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity
    
    ''' <summary>
    ''' Takes and returns the type that GetPeerGroupMinMax returns, so a caller can round-trip: get,
    ''' edit, save, then keep the result. Weight factors are a separate entity with their own Save,
    ''' and saving one does not carry the other.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupMinMax", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupMinMaxRe"& _ 
        "sponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupMinMaxTALMEBEXServiceE"& _ 
        "xceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SavePeerGroupMinMax(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupMinMaxDatasetEntity
    
    ''' <summary>
    ''' The fault Action has the same distinct stem as GetPeerGroupWeightFactors, and it too must
    ''' stay exactly as written to match the server.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupWeightFactors", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupWeight"& _ 
        "FactorsResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SavePeerGroupWeightFactorsMPSCS"& _ 
        "erviceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SavePeerGroupWeightFactors(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeergroupWeightFactorsDatasetEntity
    
    ''' <summary>
    ''' Returns the editable InstitutionDatasetEntity that SaveInstitutions accepts.
    ''' GetInstitutionsReadOnly returns a different type that no Save in this contract takes, so
    ''' edits to institutions must start from this call.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutions", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutionsRespon"& _ 
        "se"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutionsTALMEBEXServiceEx"& _ 
        "ceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetInstitutions(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity
    
    ''' <summary>
    ''' Calls are synchronous, and no asynchronous pair is declared here. The calling thread blocks
    ''' until the reply, a declared fault, or the binding's send timeout, which surfaces as
    ''' TimeoutException.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveInstitutions", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SaveInstitutionsRespo"& _ 
        "nse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveInstitutionsTALMEBEXServiceEx"& _ 
        "ceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveInstitutions(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionDatasetEntity
    
    ''' <summary>
    ''' Every operation declares the same fault Name and Namespace, so one FaultException(Of
    ''' TALMEBEXServiceException) handler covers all of them. Only the fault Action differs per
    ''' operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodes", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodesRe"& _ 
        "sponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodesTALMEBEXService"& _ 
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetClaimErrorCodes(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity
    
    ''' <summary>
    ''' Only a TALMEBEXServiceException fault is declared. Any other server-side failure reaches the
    ''' caller as an untyped FaultException or a communication exception, not as the typed fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveClaimErrorCodes", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/SaveClaimErrorCodesRes"& _ 
        "ponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/SaveClaimErrorCodesTALMEBEXServ"& _ 
        "iceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveClaimErrorCodes(ByVal entity As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeDatasetEntity
    
    ''' <summary>
    ''' Returns a read-only entity type that no Save operation accepts. Its fault Action uses the
    ''' same distinct stem as the peer-group weight-factor operations and must stay exactly as
    ''' written.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutionsReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutionsRea"& _ 
        "dOnlyResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetInstitutionsReadOnlyMPSCS"& _ 
        "erviceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetInstitutionsReadOnly(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.InstitutionReadonlyDatasetEntity
    
    ''' <summary>
    ''' The read-only counterpart of GetClaimErrorCodes, with a different result type. Use
    ''' GetClaimErrorCodes when the data is to be passed to SaveClaimErrorCodes. The fault Action
    ''' stem here also differs from the TALMEBEX-named ones.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodesReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodesRead"& _ 
        "OnlyResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(Global.TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminVendorManagementService/GetClaimErrorCodesReadOnlyMPSCS"& _ 
        "erviceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetClaimErrorCodesReadOnly(ByVal sessionId As System.Guid) As Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClaimErrorCodeReadonlyDatasetEntity
End Interface

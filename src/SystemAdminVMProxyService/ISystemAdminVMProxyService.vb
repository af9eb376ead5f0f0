' Declares a session-free facade over the vendor-management WCF contract, with the same Get/Save
' pairs and read-only Gets. None of the Get methods here takes a session Guid, so an
' implementation that forwards to the WCF contract must supply the session itself. The Save
' signatures match the contract's, taking and returning the same entity type.
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Namespace SystemAdminVMProxyService

#Region " ISystemAdminVMProxyService "

    Public Interface ISystemAdminVMProxyService
        ''' <summary>
        ''' These two are the counterparts of GetHighRisk and SaveHighRisk on the WCF contract
        ''' despite the different names. The other members keep the contract's names.
        ''' </summary>
        Function GetVendorHighRisks() As HighRiskDatasetEntity
        Function SaveVendorHighRisks(ByVal entity As HighRiskDatasetEntity) As HighRiskDatasetEntity

        Function GetVendorViolations() As VendorViolationsDatasetEntity
        Function SaveVendorViolations(ByVal entity As VendorViolationsDatasetEntity) As VendorViolationsDatasetEntity
        Function GetVendorStatusCode() As VendorStatusCodeDatasetEntity
        Function SaveVendorStatusCode(ByVal entity As VendorStatusCodeDatasetEntity) As VendorStatusCodeDatasetEntity

        Function GetPeerGroupMinMax() As PeergroupMinMaxDatasetEntity
        Function GetPeerGroupWeightFactors() As PeergroupWeightFactorsDatasetEntity
        Function SavePeerGroupMinMax(ByVal entity As PeergroupMinMaxDatasetEntity) As PeergroupMinMaxDatasetEntity
        Function SavePeerGroupWeightFactors(ByVal entity As PeergroupWeightFactorsDatasetEntity) As PeergroupWeightFactorsDatasetEntity

        Function GetInstitutions() As InstitutionDatasetEntity
        Function SaveInstitutions(ByVal entity As InstitutionDatasetEntity) As InstitutionDatasetEntity
        Function GetClaimErrorCodes() As ClaimErrorCodeDatasetEntity
        Function SaveClaimErrorCodes(ByVal entity As ClaimErrorCodeDatasetEntity) As ClaimErrorCodeDatasetEntity
        ''' <summary>
        ''' This name is spelled Readonly here and ReadOnly on the WCF contract. VB names are
        ''' case-insensitive, so the two differ only in display.
        ''' </summary>
        Function GetInstitutionsReadonly() As InstitutionReadonlyDatasetEntity
        Function GetClaimErrorCodesReadonly() As ClaimErrorCodeReadonlyDatasetEntity


    End Interface
#End Region
End Namespace

' Stand-in for the vendor management WCF server, which cannot be had here: an in-memory store for
' each record type behind the module's own contract and data contracts.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports TALMEBEX
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class SystemAdminVendorManagementService
    Implements ISystemAdminVendorManagementService

    Private Const RecordNotFoundErrorId As Integer = 404

    Private _highRisk As New HighRiskDatasetEntity With {.VendorRiskTypeList = {}, .VendorRiskTypeDeletedList = {}}
    Private _violations As New VendorViolationsDatasetEntity With {.VendorViolationTypeList = {}, .VendorViolationTypeDeletedList = {}}
    Private _statusCodes As New VendorStatusCodeDatasetEntity With {.VendorStatusCodeList = {}, .VendorStatusCodeDeletedList = {}, .ServiceMessages = {}}
    Private _peerGroupMinMax As New PeergroupMinMaxDatasetEntity With {.VendorPeerGroupCalcRangeList = {}, .VendorPeerGroupCalcRangeDeletedList = {}}
    Private _weightFactors As New PeergroupWeightFactorsDatasetEntity With {.VendorPeerGroupGeographyList = {}, .VendorPeerGroupGeographyDeletedList = {}, .VendorPeerGroupWeightList = {}, .VendorPeerGroupWeightDeletedList = {}}
    Private _institutions As New InstitutionDatasetEntity With {.InstitutionList = {}, .InstitutionDeletedList = {}, .VendorReferenceList = {}, .VendorReferenceDeletedList = {}, .ServiceMessages = {}}
    Private _claimErrorCodes As New ClaimErrorCodeDatasetEntity With {.ClaimErrorCodeList = {}, .ClaimErrorCodeDeletedList = {}, .ServiceMessages = {}}

    ''' <summary>
    ''' Serves a new store over basicHttpBinding at the address.
    ''' </summary>
    Public Shared Function Open(ByVal address As Uri) As ServiceHost
        Dim host As New ServiceHost(GetType(SystemAdminVendorManagementService))
        host.AddServiceEndpoint(GetType(ISystemAdminVendorManagementService), New BasicHttpBinding(), address)
        host.Open()
        Return host
    End Function

#Region "Gets"

    Public Function GetHighRisk(ByVal sessionId As Guid) As HighRiskDatasetEntity Implements ISystemAdminVendorManagementService.GetHighRisk
        Return Load(_highRisk, sessionId)
    End Function

    Public Function GetVendorViolations(ByVal sessionId As Guid) As VendorViolationsDatasetEntity Implements ISystemAdminVendorManagementService.GetVendorViolations
        Return Load(_violations, sessionId)
    End Function

    Public Function GetVendorStatusCode(ByVal sessionId As Guid) As VendorStatusCodeDatasetEntity Implements ISystemAdminVendorManagementService.GetVendorStatusCode
        Return Load(_statusCodes, sessionId)
    End Function

    Public Function GetPeerGroupMinMax(ByVal sessionId As Guid) As PeergroupMinMaxDatasetEntity Implements ISystemAdminVendorManagementService.GetPeerGroupMinMax
        Return Load(_peerGroupMinMax, sessionId)
    End Function

    Public Function GetPeerGroupWeightFactors(ByVal sessionId As Guid) As PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVendorManagementService.GetPeerGroupWeightFactors
        Return Load(_weightFactors, sessionId)
    End Function

    Public Function GetInstitutions(ByVal sessionId As Guid) As InstitutionDatasetEntity Implements ISystemAdminVendorManagementService.GetInstitutions
        Return Load(_institutions, sessionId)
    End Function

    Public Function GetClaimErrorCodes(ByVal sessionId As Guid) As ClaimErrorCodeDatasetEntity Implements ISystemAdminVendorManagementService.GetClaimErrorCodes
        Return Load(_claimErrorCodes, sessionId)
    End Function

    Public Function GetInstitutionsReadOnly(ByVal sessionId As Guid) As InstitutionReadonlyDatasetEntity Implements ISystemAdminVendorManagementService.GetInstitutionsReadOnly
        Dim institutions As InstitutionDatasetEntity = Load(_institutions, sessionId)
        Return New InstitutionReadonlyDatasetEntity With {
            .SessionID = sessionId, .ServiceMessages = {}, .InstitutionReadonlyDeletedList = {},
            .InstitutionReadonlyList = institutions.InstitutionList.Select(Function(i) New InstitutionReadonly With {
                .ID = i.ID, .InstitutionNr = i.InstitutionNr, .Name = i.Name, .Status = i.Status}).ToArray()}
    End Function

    Public Function GetClaimErrorCodesReadOnly(ByVal sessionId As Guid) As ClaimErrorCodeReadonlyDatasetEntity Implements ISystemAdminVendorManagementService.GetClaimErrorCodesReadOnly
        Dim codes As ClaimErrorCodeDatasetEntity = Load(_claimErrorCodes, sessionId)
        Return New ClaimErrorCodeReadonlyDatasetEntity With {
            .SessionID = sessionId, .ServiceMessages = {}, .ClaimErrorCodeReadonlyDeletedList = {},
            .ClaimErrorCodeReadonlyList = codes.ClaimErrorCodeList.Select(Function(c) New ClaimErrorCodeReadonly With {
                .ID = c.ID, .ARFD5TypeCd = c.ARFD5TypeCd, .CodeDesc = c.CodeDesc, .CodeValue = c.CodeValue,
                .FileRecordTypeCd = c.FileRecordTypeCd, .POSErrorIn = c.POSErrorIn, .VendorPerfIn = c.VendorPerfIn,
                .VendorPrePaymentIn = c.VendorPrePaymentIn, .X993VersionCd = c.X993VersionCd}).ToArray()}
    End Function

#End Region

#Region "Saves"

    Public Function SaveHighRisk(ByVal entity As HighRiskDatasetEntity) As HighRiskDatasetEntity Implements ISystemAdminVendorManagementService.SaveHighRisk
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As HighRiskDatasetEntity = Copy(_highRisk)
        result.VendorRiskTypeList = Apply(result.VendorRiskTypeList, entity.VendorRiskTypeList, entity.VendorRiskTypeDeletedList, missing)
        Return Commit(_highRisk, result, missing, entity.SessionID)
    End Function

    Public Function SaveVendorViolations(ByVal entity As VendorViolationsDatasetEntity) As VendorViolationsDatasetEntity Implements ISystemAdminVendorManagementService.SaveVendorViolations
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As VendorViolationsDatasetEntity = Copy(_violations)
        result.VendorViolationTypeList = Apply(result.VendorViolationTypeList, entity.VendorViolationTypeList, entity.VendorViolationTypeDeletedList, missing)
        Return Commit(_violations, result, missing, entity.SessionID)
    End Function

    ''' <summary>
    ''' Each status code in the dataset's list carries its own change code lists, which are applied
    ''' to the change codes that the stored status code held before the save.
    ''' </summary>
    Public Function SaveVendorStatusCode(ByVal entity As VendorStatusCodeDatasetEntity) As VendorStatusCodeDatasetEntity Implements ISystemAdminVendorManagementService.SaveVendorStatusCode
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As VendorStatusCodeDatasetEntity = Copy(_statusCodes)
        Dim codes As VendorStatusCode() = Apply(result.VendorStatusCodeList, entity.VendorStatusCodeList, entity.VendorStatusCodeDeletedList, missing)
        For Each code As VendorStatusCode In If(entity.VendorStatusCodeList, {})
            Dim before As VendorStatusCode = result.VendorStatusCodeList.FirstOrDefault(Function(c) c.ID = code.ID)
            Dim after As VendorStatusCode = codes.FirstOrDefault(Function(c) c.ID = code.ID)
            If after IsNot Nothing Then
                after.VendorStatusChangeCodeList = Apply(If(before?.VendorStatusChangeCodeList, {}), code.VendorStatusChangeCodeList, code.VendorStatusChangeCodeDeletedList, missing)
                after.VendorStatusChangeCodeDeletedList = {}
            End If
        Next
        result.VendorStatusCodeList = codes
        Return Commit(_statusCodes, result, missing, entity.SessionID)
    End Function

    Public Function SavePeerGroupMinMax(ByVal entity As PeergroupMinMaxDatasetEntity) As PeergroupMinMaxDatasetEntity Implements ISystemAdminVendorManagementService.SavePeerGroupMinMax
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As PeergroupMinMaxDatasetEntity = Copy(_peerGroupMinMax)
        result.VendorPeerGroupCalcRangeList = Apply(result.VendorPeerGroupCalcRangeList, entity.VendorPeerGroupCalcRangeList, entity.VendorPeerGroupCalcRangeDeletedList, missing)
        Return Commit(_peerGroupMinMax, result, missing, entity.SessionID)
    End Function

    Public Function SavePeerGroupWeightFactors(ByVal entity As PeergroupWeightFactorsDatasetEntity) As PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVendorManagementService.SavePeerGroupWeightFactors
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As PeergroupWeightFactorsDatasetEntity = Copy(_weightFactors)
        result.VendorPeerGroupGeographyList = Apply(result.VendorPeerGroupGeographyList, entity.VendorPeerGroupGeographyList, entity.VendorPeerGroupGeographyDeletedList, missing)
        result.VendorPeerGroupWeightList = Apply(result.VendorPeerGroupWeightList, entity.VendorPeerGroupWeightList, entity.VendorPeerGroupWeightDeletedList, missing)
        Return Commit(_weightFactors, result, missing, entity.SessionID)
    End Function

    Public Function SaveInstitutions(ByVal entity As InstitutionDatasetEntity) As InstitutionDatasetEntity Implements ISystemAdminVendorManagementService.SaveInstitutions
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As InstitutionDatasetEntity = Copy(_institutions)
        result.InstitutionList = Apply(result.InstitutionList, entity.InstitutionList, entity.InstitutionDeletedList, missing)
        result.VendorReferenceList = Apply(result.VendorReferenceList, entity.VendorReferenceList, entity.VendorReferenceDeletedList, missing)
        Return Commit(_institutions, result, missing, entity.SessionID)
    End Function

    Public Function SaveClaimErrorCodes(ByVal entity As ClaimErrorCodeDatasetEntity) As ClaimErrorCodeDatasetEntity Implements ISystemAdminVendorManagementService.SaveClaimErrorCodes
        CheckSession(entity.SessionID)
        Dim missing As New List(Of String), result As ClaimErrorCodeDatasetEntity = Copy(_claimErrorCodes)
        result.ClaimErrorCodeList = Apply(result.ClaimErrorCodeList, entity.ClaimErrorCodeList, entity.ClaimErrorCodeDeletedList, missing)
        Return Commit(_claimErrorCodes, result, missing, entity.SessionID)
    End Function

#End Region

#Region "Store"

    ''' <summary>
    ''' Applies one list of a saved dataset to the stored records and returns the new list. New
    ''' records are added, changed ones replace the stored record with their ID, deleted ones are
    ''' removed, and unflagged ones are left alone. The ID of each changed or deleted record that is
    ''' not stored goes into missing.
    ''' </summary>
    Private Shared Function Apply(Of T As WICBusinessObject)(ByVal stored As T(), ByVal records As T(), ByVal deleted As T(), ByVal missing As List(Of String)) As T()
        Dim result As New List(Of T)(stored)
        For Each record As Object In If(records, {})
            If record.isNew Then
                If record.ID = Guid.Empty Then record.ID = Guid.NewGuid()
                Stamp(record, "InsertDt")
                result.Add(record)
            ElseIf record.isChanged Then
                Dim index As Integer = result.FindIndex(Function(r) CObj(r).ID = record.ID)
                If index < 0 Then
                    missing.Add(GetType(T).Name & " " & record.ID.ToString() & " does not exist")
                    Continue For
                End If
                Stamp(record, "ModifyDt")
                result(index) = record
            End If
            record.isNew = False
            record.isChanged = False
        Next
        For Each record As Object In If(deleted, {})
            If result.RemoveAll(Function(r) CObj(r).ID = record.ID) = 0 Then
                missing.Add(GetType(T).Name & " " & record.ID.ToString() & " does not exist")
            End If
        Next
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' Sets the record's date property of that name to now, where its type has one.
    ''' </summary>
    Private Shared Sub Stamp(ByVal record As Object, ByVal name As String)
        Dim dateProperty As PropertyInfo = record.GetType().GetProperty(name)
        If dateProperty IsNot Nothing Then dateProperty.SetValue(record, Date.Now, Nothing)
    End Sub

    ''' <summary>
    ''' Keeps the applied dataset unless a record was missing, in which case nothing is changed.
    ''' </summary>
    Private Function Commit(Of T)(ByRef store As T, ByVal result As T, ByVal missing As List(Of String), ByVal sessionId As Guid) As T
        If missing.Count > 0 Then
            Dim detail As New TALMEBEXServiceException With {
                .ErrorId = RecordNotFoundErrorId, .Exceptions = missing.ToArray(),
                .Message = missing.Count & " record(s) to change or delete are not stored; nothing was saved."}
            Throw New FaultException(Of TALMEBEXServiceException)(detail, New FaultReason("Save failed"))
        End If
        store = result
        Return Load(store, sessionId)
    End Function

    ''' <summary>
    ''' A new copy of the stored dataset that carries the caller's session.
    ''' </summary>
    Private Function Load(Of T)(ByVal store As T, ByVal sessionId As Guid) As T
        CheckSession(sessionId)
        Dim dataset As Object = Copy(store)
        dataset.SessionID = sessionId
        Return DirectCast(dataset, T)
    End Function

    Private Shared Function Copy(Of T)(ByVal value As T) As T
        Dim serializer As New DataContractSerializer(GetType(T))
        Using stream As New MemoryStream()
            serializer.WriteObject(stream, value)
            stream.Position = 0
            Return DirectCast(serializer.ReadObject(stream), T)
        End Using
    End Function

    ''' <summary>
    ''' Guid.Empty is the only session that this stand-in does not know.
    ''' </summary>
    Private Shared Sub CheckSession(ByVal sessionId As Guid)
        If sessionId = Guid.Empty Then
            Dim detail As New TALMEBEXServiceException With {.Message = "Session does not exist", .Exceptions = {}}
            Throw New FaultException(Of TALMEBEXServiceException)(detail, New FaultReason("Session does not exist"))
        End If
    End Sub

#End Region

End Class

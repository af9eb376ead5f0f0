Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminVMProxyService
Imports Xunit

''' <summary>
''' Each test saves new records, then changes or deletes some beside another new one, and loads the
''' result through the module, the generated client and the stand-in server.
''' </summary>
<Collection("Server")>
Public Class VendorDataTests

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own signed-in shell and proxy,
    ''' while the server fixture is shared by the whole Server collection.
    ''' </summary>
    Private ReadOnly _proxy As ISystemAdminVMProxyService = New Shell(signedIn:=True).Proxy

    <Fact>
    Public Sub HighRiskTypesAreSavedAndLoaded()
        Dim ds As HighRiskDatasetEntity = _proxy.GetVendorHighRisks()
        ds.VendorRiskTypeList = {New VendorRiskType With {.isNew = True, .Name = "Pawn shop"}, New VendorRiskType With {.isNew = True, .Name = "Kiosk"}}
        ' The saved dataset is kept because its records carry the IDs the server gave them, which
        ' the later change and delete need.
        ds = _proxy.SaveVendorHighRisks(ds)
        Dim pawnShop As VendorRiskType = ds.VendorRiskTypeList.Single(Function(r) r.Name = "Pawn shop")
        ' Kiosk goes to the deleted list straight from the saved list, so it carries its stored
        ' ID.
        ds.VendorRiskTypeDeletedList = ds.VendorRiskTypeList.Where(Function(r) r.Name = "Kiosk").ToArray()
        pawnShop.Name = "Pawn broker"
        pawnShop.isChanged = True
        ' Replacing the list leaves Kiosk only in the deleted list, so the second save mixes one
        ' change, one delete and one insert.
        ds.VendorRiskTypeList = {pawnShop, New VendorRiskType With {.isNew = True, .Name = "Courier"}}
        _proxy.SaveVendorHighRisks(ds)

        Dim loaded As VendorRiskType() = _proxy.GetVendorHighRisks().VendorRiskTypeList
        ' Names are sorted so the check does not depend on load order; Kiosk must be gone and the
        ' rename applied.
        Assert.Equal({"Courier", "Pawn broker"}, loaded.Select(Function(r) r.Name).OrderBy(Function(n) n))
        ' An unchanged ID shows that the rename updated the row instead of replacing it.
        Assert.Equal(pawnShop.ID, loaded.Single(Function(r) r.Name = "Pawn broker").ID)
    End Sub

    <Fact>
    Public Sub ViolationTypesAreSavedAndLoaded()
        Dim ds As VendorViolationsDatasetEntity = _proxy.GetVendorViolations()
        ds.VendorViolationTypeList = {New VendorViolationType With {.isNew = True, .ViolationTypeCd = "LATE", .SanctionPts = 2}}
        ds = _proxy.SaveVendorViolations(ds)
        Dim late As VendorViolationType = ds.VendorViolationTypeList.Single()
        ' Sanction points go from 2 to 5 on the stored record, and isChanged marks it for update.
        late.SanctionPts = 5
        late.isChanged = True
        ds.VendorViolationTypeList = {late, New VendorViolationType With {.isNew = True, .ViolationTypeCd = "FRAUD", .SanctionPts = 10}}
        _proxy.SaveVendorViolations(ds)

        Dim loaded As VendorViolationType() = _proxy.GetVendorViolations().VendorViolationTypeList
        ' Lookups are by code, so other records in the list do not affect the checks.
        Assert.Equal(5, loaded.Single(Function(v) v.ViolationTypeCd = "LATE").SanctionPts)
        Assert.Equal(10, loaded.Single(Function(v) v.ViolationTypeCd = "FRAUD").SanctionPts)
    End Sub

    <Fact>
    Public Sub StatusCodesAreSavedAndLoadedWithTheirChangeCodes()
        Dim ds As VendorStatusCodeDatasetEntity = _proxy.GetVendorStatusCode()
        ' Change codes are children of a status code and are saved with it in one call.
        ds.VendorStatusCodeList = {New VendorStatusCode With {.isNew = True, .VendorStatusCd = "ACT", .VendorStatusChangeCodeList = {
            New VendorStatusChangeCode With {.isNew = True, .ChangeStatusCd = "SUS"},
            New VendorStatusChangeCode With {.isNew = True, .ChangeStatusCd = "TRM"}}}}
        ds = _proxy.SaveVendorStatusCode(ds)
        Dim active As VendorStatusCode = ds.VendorStatusCodeList.Single()
        Dim suspend As VendorStatusChangeCode = active.VendorStatusChangeCodeList.Single(Function(c) c.ChangeStatusCd = "SUS")
        suspend.CanEditIn = True
        suspend.isChanged = True
        ' Child deletions go on the parent's own deleted list, taken from the saved children so
        ' that TRM keeps its ID.
        active.VendorStatusChangeCodeDeletedList = active.VendorStatusChangeCodeList.Where(Function(c) c.ChangeStatusCd = "TRM").ToArray()
        active.VendorStatusChangeCodeList = {suspend, New VendorStatusChangeCode With {.isNew = True, .ChangeStatusCd = "PND"}}
        ' The saved ACT goes back with its child changes beside a new INA, so one save touches
        ' both levels.
        ds.VendorStatusCodeList = {active, New VendorStatusCode With {.isNew = True, .VendorStatusCd = "INA"}}
        _proxy.SaveVendorStatusCode(ds)

        Dim loaded As VendorStatusCode() = _proxy.GetVendorStatusCode().VendorStatusCodeList
        ' The order is checked as well as the codes: ACT, saved first, must load ahead of INA.
        Assert.Equal({"ACT", "INA"}, loaded.Select(Function(c) c.VendorStatusCd))
        ' Index 0 is ACT, as the check above proves.
        Dim changeCodes As VendorStatusChangeCode() = loaded(0).VendorStatusChangeCodeList
        ' TRM is deleted, and SUS keeps its place ahead of the newly added PND.
        Assert.Equal({"SUS", "PND"}, changeCodes.Select(Function(c) c.ChangeStatusCd))
        Assert.True(changeCodes(0).CanEditIn)
    End Sub

    <Fact>
    Public Sub PeerGroupRangesAreSavedAndLoaded()
        Dim ds As PeergroupMinMaxDatasetEntity = _proxy.GetPeerGroupMinMax()
        ds.VendorPeerGroupCalcRangeList = {New VendorPeerGroupCalcRange With {.isNew = True, .RangeTypeCd = "SALES", .MinValue = 1, .MaxValue = 10}}
        ds = _proxy.SavePeerGroupMinMax(ds)
        Dim sales As VendorPeerGroupCalcRange = ds.VendorPeerGroupCalcRangeList.Single()
        ' A value with a fraction checks that the range value is stored without rounding to a
        ' whole number.
        sales.MaxValue = 20.5D
        sales.isChanged = True
        ds.VendorPeerGroupCalcRangeList = {sales, New VendorPeerGroupCalcRange With {.isNew = True, .RangeTypeCd = "CLAIMS", .MinValue = 0, .MaxValue = 3}}
        _proxy.SavePeerGroupMinMax(ds)

        Dim loaded As VendorPeerGroupCalcRange() = _proxy.GetPeerGroupMinMax().VendorPeerGroupCalcRangeList
        Assert.Equal(20.5D, loaded.Single(Function(r) r.RangeTypeCd = "SALES").MaxValue)
        Assert.Equal(3D, loaded.Single(Function(r) r.RangeTypeCd = "CLAIMS").MaxValue)
    End Sub

    <Fact>
    Public Sub PeerGroupWeightFactorsAreSavedAndLoaded()
        Dim ds As PeergroupWeightFactorsDatasetEntity = _proxy.GetPeerGroupWeightFactors()
        ds.VendorPeerGroupGeographyList = {New VendorPeerGroupGeography With {.isNew = True, .GeographyTypeCd = "STATE"}}
        ds.VendorPeerGroupWeightList = {New VendorPeerGroupWeight With {.isNew = True, .CalcTypeCd = "VOLUME", .CalcValueNr = 0.35D}}
        ds = _proxy.SavePeerGroupWeightFactors(ds)
        ' The whole saved geography list moves to the deleted list, so STATE is removed and COUNTY
        ' alone is inserted.
        ds.VendorPeerGroupGeographyDeletedList = ds.VendorPeerGroupGeographyList
        ds.VendorPeerGroupGeographyList = {New VendorPeerGroupGeography With {.isNew = True, .GeographyTypeCd = "COUNTY"}}
        Dim volume As VendorPeerGroupWeight = ds.VendorPeerGroupWeightList.Single()
        ' volume is an element of the weight list still held in ds, so editing it in place is
        ' enough for the save to send the change.
        volume.CalcValueNr = 0.4D
        volume.isChanged = True
        _proxy.SavePeerGroupWeightFactors(ds)

        Dim loaded As PeergroupWeightFactorsDatasetEntity = _proxy.GetPeerGroupWeightFactors()
        ' Single fails if STATE survived the delete or COUNTY was added twice.
        Assert.Equal("COUNTY", loaded.VendorPeerGroupGeographyList.Single().GeographyTypeCd)
        Assert.Equal(0.4D, loaded.VendorPeerGroupWeightList.Single().CalcValueNr)
    End Sub

    <Fact>
    Public Sub InstitutionsAndVendorReferencesAreSavedAndLoaded()
        Dim ds As InstitutionDatasetEntity = _proxy.GetInstitutions()
        ds.InstitutionList = {New Institution With {.isNew = True, .Name = "Harbor Credit Union", .InstitutionNr = "0101"}}
        ds.VendorReferenceList = {New VendorReference With {.isNew = True, .StoreName = "Corner Market", .FFVendorID = 7}}
        ds = _proxy.SaveInstitutions(ds)
        Dim harbor As Institution = ds.InstitutionList.Single(Function(i) i.InstitutionNr = "0101")
        harbor.Comment = "Merged"
        harbor.isChanged = True
        ds.InstitutionList = {harbor}
        ' Corner Market is removed through the deleted list, and Main Street Grocer is added in
        ' the same save.
        ds.VendorReferenceDeletedList = ds.VendorReferenceList
        ds.VendorReferenceList = {New VendorReference With {.isNew = True, .StoreName = "Main Street Grocer", .FFVendorID = 8}}
        _proxy.SaveInstitutions(ds)

        Dim loaded As InstitutionDatasetEntity = _proxy.GetInstitutions()
        ' Institutions are looked up by number because another test in this class saves
        ' institutions too.
        Assert.Equal("Merged", loaded.InstitutionList.Single(Function(i) i.InstitutionNr = "0101").Comment)
        Assert.Equal("Main Street Grocer", loaded.VendorReferenceList.Single().StoreName)
    End Sub

    <Fact>
    Public Sub ClaimErrorCodesAreSavedAndLoaded()
        Dim ds As ClaimErrorCodeDatasetEntity = _proxy.GetClaimErrorCodes()
        ds.ClaimErrorCodeList = {New ClaimErrorCode With {.isNew = True, .CodeValue = "E10", .CodeDesc = "Missing date"}}
        ds = _proxy.SaveClaimErrorCodes(ds)
        ' E10 is picked by code, since another test in this class also saves claim error codes.
        Dim e10 As ClaimErrorCode = ds.ClaimErrorCodeList.Single(Function(c) c.CodeValue = "E10")
        e10.CodeDesc = "Missing service date"
        e10.isChanged = True
        ds.ClaimErrorCodeList = {e10, New ClaimErrorCode With {.isNew = True, .CodeValue = "E11", .CodeDesc = "Bad amount"}}
        _proxy.SaveClaimErrorCodes(ds)

        Dim loaded As ClaimErrorCode() = _proxy.GetClaimErrorCodes().ClaimErrorCodeList
        Assert.Equal("Missing service date", loaded.Single(Function(c) c.CodeValue = "E10").CodeDesc)
        Assert.Equal("Bad amount", loaded.Single(Function(c) c.CodeValue = "E11").CodeDesc)
    End Sub

    <Fact>
    Public Sub ReadonlyInstitutionsFollowTheSavedInstitutions()
        Dim ds As InstitutionDatasetEntity = _proxy.GetInstitutions()
        ds.InstitutionList = {New Institution With {.isNew = True, .Name = "Lakeside Bank", .InstitutionNr = "0202"},
                              New Institution With {.isNew = True, .Name = "Old Mill Savings", .InstitutionNr = "0303"}}
        ds = _proxy.SaveInstitutions(ds)
        ds.InstitutionDeletedList = ds.InstitutionList.Where(Function(i) i.InstitutionNr = "0303").ToArray()
        ' Lakeside Bank is not sent again, yet the readonly list must still hold it, so leaving a
        ' record out of the list does not delete it.
        ds.InstitutionList = {New Institution With {.isNew = True, .Name = "Ridge Trust", .InstitutionNr = "0404"}}
        _proxy.SaveInstitutions(ds)

        ' The readonly list comes from its own call, so it must reflect the saves made through the
        ' editable one.
        Dim names = _proxy.GetInstitutionsReadonly().InstitutionReadonlyList.Select(Function(i) i.Name)
        Assert.Contains("Lakeside Bank", names)
        Assert.Contains("Ridge Trust", names)
        Assert.DoesNotContain("Old Mill Savings", names)
    End Sub

    <Fact>
    Public Sub ReadonlyClaimErrorCodesFollowTheSavedCodes()
        Dim ds As ClaimErrorCodeDatasetEntity = _proxy.GetClaimErrorCodes()
        ' Only R20 sets VendorPerfIn, and the readonly view must carry that flag over.
        ds.ClaimErrorCodeList = {New ClaimErrorCode With {.isNew = True, .CodeValue = "R20", .VendorPerfIn = True},
                                 New ClaimErrorCode With {.isNew = True, .CodeValue = "R21"}}
        ds = _proxy.SaveClaimErrorCodes(ds)
        ' R21 is deleted and R22 added in one save, and the readonly view must show both changes.
        ds.ClaimErrorCodeDeletedList = ds.ClaimErrorCodeList.Where(Function(c) c.CodeValue = "R21").ToArray()
        ds.ClaimErrorCodeList = {New ClaimErrorCode With {.isNew = True, .CodeValue = "R22"}}
        _proxy.SaveClaimErrorCodes(ds)

        Dim codes As ClaimErrorCodeReadonly() = _proxy.GetClaimErrorCodesReadonly().ClaimErrorCodeReadonlyList
        Assert.True(codes.Single(Function(c) c.CodeValue = "R20").VendorPerfIn)
        Assert.Contains(codes, Function(c) c.CodeValue = "R22")
        Assert.DoesNotContain(codes, Function(c) c.CodeValue = "R21")
    End Sub

End Class

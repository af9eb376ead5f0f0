Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminVMProxyService
Imports Xunit

<Collection("Server")>
Public Class FaultTests

    <Fact>
    Public Sub MissingSessionLogsInAgainAndRepeatsTheCall()
        ' Without a SessionID item, the call must go through the shell's Authenticate, which
        ' counts the sign-in and adds a fresh session.
        Dim shell As New Shell(signedIn:=False)
        Dim ds As VendorViolationsDatasetEntity = shell.Proxy.GetVendorViolations()

        Assert.NotNull(ds.VendorViolationTypeList)
        Assert.Equal(True, shell.Root.Items.Get("SetForLoginAgain"))
        Assert.Equal(1, shell.SignIns)
        ' The repeated call carries the session from the one sign-in, so the result holds the ID
        ' that Authenticate just stored.
        Assert.Equal(shell.Root.Items.Get("SessionID"), ds.SessionID)
    End Sub

    <Fact>
    Public Sub MissingSessionOnSaveStampsTheNewSessionOnTheEntity()
        Dim shell As New Shell(signedIn:=False)
        Dim entity As New PeergroupMinMaxDatasetEntity()
        Dim saved As PeergroupMinMaxDatasetEntity = shell.Proxy.SavePeerGroupMinMax(entity)

        Assert.Equal(1, shell.SignIns)
        ' The argument itself, and not only the result, must carry the new session, since the save
        ' is repeated with the same entity.
        Assert.Equal(shell.Root.Items.Get("SessionID"), entity.SessionID)
        Assert.Equal(entity.SessionID, saved.SessionID)
    End Sub

    <Fact>
    Public Sub ServiceFaultReachesTheCallerWithItsLinesAndErrorId()
        Dim proxy As ISystemAdminVMProxyService = New Shell(signedIn:=True).Proxy
        ' The record is marked changed, but its fresh Guid was never saved, so the server has
        ' nothing to update.
        Dim ghost As New VendorViolationType With {.isChanged = True, .ID = Guid.NewGuid()}
        Dim ds As VendorViolationsDatasetEntity = proxy.GetVendorViolations()
        ds.VendorViolationTypeList = {ghost}

        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() proxy.SaveVendorViolations(ds))
        Assert.Equal("Save failed" & vbCrLf & "1 record(s) to change or delete are not stored; nothing was saved." & vbCrLf &
                     "VendorViolationType " & ghost.ID.ToString() & " does not exist", ex.Message)
        ' The fault's error ID travels in the exception's Data under ErrorID rather than in the
        ' message.
        Assert.Equal(404, ex.Data("ErrorID"))
    End Sub

    <Fact>
    Public Sub LongServiceFaultIsCutAt2000Characters()
        Dim proxy As ISystemAdminVMProxyService = New Shell(signedIn:=True).Proxy
        Dim ds As ClaimErrorCodeDatasetEntity = proxy.GetClaimErrorCodes()
        ' Fifty deletions of Guids that were never saved make a fault text long enough to reach
        ' the cut.
        ds.ClaimErrorCodeDeletedList = Enumerable.Range(0, 50).Select(Function(i) New ClaimErrorCode With {.ID = Guid.NewGuid()}).ToArray()

        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() proxy.SaveClaimErrorCodes(ds))
        Assert.Equal(2000, ex.Message.Length)
        Assert.StartsWith("Save failed" & vbCrLf & "50 record(s)", ex.Message)
    End Sub

End Class

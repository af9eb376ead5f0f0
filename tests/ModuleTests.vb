Imports Xunit

Public Class ModuleTests

    <Fact>
    Public Sub ModuleLoadRegistersTheProxyService()
        ' Loading the module through the shell must register the concrete proxy class.
        Assert.IsType(Of SystemAdminVMProxyService.SystemAdminVMProxyService)(New Shell(signedIn:=True).Proxy)
    End Sub

End Class

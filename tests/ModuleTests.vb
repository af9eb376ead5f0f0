Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.SystemAdminVMProxyService
Imports Xunit

Public Class ModuleTests

    <Fact>
    Public Sub ModuleLoadRegistersTheProxyService()
        Dim root As New WorkItem()
        root.Items.Add(True, "Connected")
        Dim initializer As New ModuleInitializer(root)
        initializer.AddServices()
        initializer.Load()

        Assert.IsType(Of SystemAdminVMProxyService.SystemAdminVMProxyService)(root.Services.Get(Of ISystemAdminVMProxyService)(True))
    End Sub

End Class

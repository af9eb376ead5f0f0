' Registers the system administration proxy service with the root work item when the module's
' services are added.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports TALMEBEX.Infrastructure
Imports TALMEBEX.Infrastructure.Interface

Namespace SystemAdminVMProxyService
    Public Class ModuleInitializer
        Inherits ModuleInit

        Private _rootWorkItem As WorkItem

        <InjectionConstructor()> _
        Public Sub New(<ServiceDependency()> ByVal rootWorkItem As WorkItem)
            Me._rootWorkItem = rootWorkItem
        End Sub

        Public Overrides Sub Load()
            MyBase.Load()
        End Sub

        Public Overrides Sub AddServices()
            ' AddNew builds the instance through the container and registers it under the
            ' interface, so consumers ask for ISystemAdminVMProxyService.
            Me._rootWorkItem.Services.AddNew(Of SystemAdminVMProxyService, ISystemAdminVMProxyService)()
            MyBase.AddServices()
        End Sub
    End Class
End Namespace

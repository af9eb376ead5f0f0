Imports Microsoft.VisualBasic
Imports TALMEBEX.Infrastructure.Interface
Imports System.ServiceModel
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace SystemAdminVMProxyService
    ''' <summary>
    ''' Architecture pattern for the service proxy.
    ''' Independent of logic for presentation layer, business logic, and the data access layer.
    ''' This service handles all begin/end method calls and parsing of parameters, taking out that dependency from the
    ''' client application.
    ''' </summary>
    Partial Public Class SystemAdminVMProxyService
        Implements ISystemAdminVMProxyService

    End Class
End Namespace

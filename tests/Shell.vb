Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.SystemAdminVMProxyService
Imports Xunit

''' <summary>
''' Does the shell's part: a root work item with the module loaded into it, and a sign-in service
''' that counts its calls and puts a new session into the root work item.
''' </summary>
Friend Class Shell
    Implements IAuthenticationService

    Public ReadOnly Root As New WorkItem()
    Public ReadOnly Proxy As ISystemAdminVMProxyService
    Public SignIns As Integer

    Public Sub New(ByVal signedIn As Boolean)
        Root.Items.Add(True, "Connected")
        If signedIn Then Root.Items.Add(Guid.NewGuid(), "SessionID")
        Root.Services.Add(Of IAuthenticationService)(Me)
        Dim initializer As New ModuleInitializer(Root)
        initializer.AddServices()
        initializer.Load()
        Proxy = Root.Services.Get(Of ISystemAdminVMProxyService)(True)
    End Sub

    Public Sub Authenticate() Implements IAuthenticationService.Authenticate
        SignIns += 1
        Root.Items.Add(Guid.NewGuid(), "SessionID")
    End Sub

End Class

''' <summary>
''' Serves the stand-in server at the address that the module's endpoint configuration names.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Private _host As ServiceHost

    Public Sub New()
        Start()
    End Sub

    Public Sub Start()
        Using client As New SystemAdminVMService.SystemAdminVendorManagementServiceClient()
            _host = SystemAdminVendorManagementService.Open(client.Endpoint.Address.Uri)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
    End Sub

End Class

<CollectionDefinition("Server")>
Public Class ServerCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class

' Stand-in for the application shell's sign-in service, which cannot be had here. It signs in no
' one: each call puts a new session into the root work item, as a successful sign-in does.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services

Public Class SignInService
    Implements IAuthenticationService

    Private ReadOnly _rootWorkItem As WorkItem

    Public Sub New(ByVal rootWorkItem As WorkItem)
        _rootWorkItem = rootWorkItem
    End Sub

    Public Sub Authenticate() Implements IAuthenticationService.Authenticate
        _rootWorkItem.Items.Add(Guid.NewGuid(), "SessionID")
    End Sub

End Class

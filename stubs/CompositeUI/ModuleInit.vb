' Stand-in for the Composite UI Application Block's ModuleInit and IAuthenticationService, which no
' package registry serves: the shell calls AddServices and Load on each module it loads.

Namespace Microsoft.Practices.CompositeUI

    Public Class ModuleInit

        Public Overridable Sub AddServices()
        End Sub

        Public Overridable Sub Load()
        End Sub

    End Class

End Namespace

Namespace Microsoft.Practices.CompositeUI.Services

    ''' <summary>
    ''' The shell's sign-in service.
    ''' </summary>
    Public Interface IAuthenticationService
        Sub Authenticate()
    End Interface

End Namespace

' Exposes the infrastructure's command, event topic, UI extension site and workspace name
' constants under the module's own Constants namespace by subclassing each shared class without
' adding members.
Imports TALMEBEX
Namespace Global.Constants
    Public Class CommandNames
        Inherits Global.TALMEBEX.Infrastructure.Interface.Constants.CommandNames

    End Class

    Public Class EventTopicNames
        Inherits Global.TALMEBEX.Infrastructure.Interface.Constants.EventTopicNames

    End Class

    Public Class UIExtensionSiteNames
        Inherits Global.TALMEBEX.Infrastructure.Interface.Constants.UIExtensionSiteNames

    End Class

    Public Class WorkspaceNames
        Inherits Global.TALMEBEX.Infrastructure.Interface.Constants.WorkspaceNames
    End Class

End Namespace

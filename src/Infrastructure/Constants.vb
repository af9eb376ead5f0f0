Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' The shell's constant name classes that each module's Constants classes inherit. This module
    ''' reads none of their names.
    ''' </summary>
    Public Class CommandNames
    End Class

    Public Class EventTopicNames
    End Class

    Public Class UIExtensionSiteNames
    End Class

    Public Class WorkspaceNames
    End Class
End Namespace

' Stand-in for the Composite UI Application Block's ServiceDependencyAttribute and ObjectBuilder's
' InjectionConstructorAttribute, which no package registry serves.

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' Marks a property or constructor parameter that is set from the work item's services.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)>
    Public Class ServiceDependencyAttribute
        Inherits Attribute
    End Class

End Namespace

Namespace Microsoft.Practices.ObjectBuilder

    ''' <summary>
    ''' Marks the constructor that the builder uses.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Constructor)>
    Public Class InjectionConstructorAttribute
        Inherits Attribute
    End Class

End Namespace

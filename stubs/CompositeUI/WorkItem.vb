' Stand-in for the Composite UI Application Block's WorkItem (Microsoft.Practices.CompositeUI),
' which no package registry serves: only the members this module and its host call.
Imports System.Collections.Generic
Imports System.Reflection

Namespace Microsoft.Practices.CompositeUI

    Public Class WorkItem

        Public ReadOnly Property Items As New ItemCollection()

        Public ReadOnly Property Services As ServiceCollection

        Public Sub New()
            Services = New ServiceCollection(Me)
        End Sub

        ''' <summary>
        ''' This stand-in creates no child work items, so every work item has no parent and is its
        ''' own root.
        ''' </summary>
        Public ReadOnly Property RootWorkItem As WorkItem
            Get
                Return Me
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Objects kept in a work item by ID. A later Add under the same ID replaces the earlier item.
    ''' </summary>
    Public Class ItemCollection

        Private ReadOnly _items As New Dictionary(Of String, Object)

        Public Sub Add(ByVal item As Object, ByVal id As String)
            _items(id) = item
        End Sub

        Public Function [Get](ByVal id As String) As Object
            Dim item As Object = Nothing
            _items.TryGetValue(id, item)
            Return item
        End Function

        Public Function Contains(ByVal id As String) As Boolean
            Return _items.ContainsKey(id)
        End Function

    End Class

    ''' <summary>
    ''' Services of a work item, one for each registered type.
    ''' </summary>
    Public Class ServiceCollection

        Private ReadOnly _owner As WorkItem
        Private ReadOnly _services As New Dictionary(Of Type, Object)

        Public Sub New(ByVal owner As WorkItem)
            _owner = owner
        End Sub

        Public Sub Add(Of TService)(ByVal service As TService)
            _services(GetType(TService)) = service
        End Sub

        ''' <summary>
        ''' Creates the service, sets each of its ServiceDependency properties and registers it
        ''' under TRegisterAs. A WorkItem property gets the owning work item; any other gets the
        ''' registered service of its type.
        ''' </summary>
        Public Function AddNew(Of TService, TRegisterAs)() As TService
            Dim service As TService = Activator.CreateInstance(Of TService)()
            For Each prop As PropertyInfo In GetType(TService).GetProperties()
                If prop.IsDefined(GetType(ServiceDependencyAttribute), True) Then
                    If prop.PropertyType Is GetType(WorkItem) Then
                        prop.SetValue(service, _owner, Nothing)
                    Else
                        prop.SetValue(service, [Get](prop.PropertyType, False), Nothing)
                    End If
                End If
            Next
            _services(GetType(TRegisterAs)) = service
            Return service
        End Function

        Public Function [Get](Of TService)(ByVal ensureExists As Boolean) As TService
            Return DirectCast([Get](GetType(TService), ensureExists), TService)
        End Function

        Private Function [Get](ByVal serviceType As Type, ByVal ensureExists As Boolean) As Object
            Dim service As Object = Nothing
            If Not _services.TryGetValue(serviceType, service) AndAlso ensureExists Then
                Throw New InvalidOperationException("The service " & serviceType.FullName & " is not registered.")
            End If
            Return service
        End Function

    End Class

End Namespace

' The shortest start: does the application shell's part, loads the module and adds the institution
' named on the command line (name, then number), then lists the institutions.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminVMProxyService

Module Program

    Sub Main(ByVal args As String())
        Dim root As New WorkItem()
        root.Items.Add(True, "Connected")
        root.Services.Add(Of IAuthenticationService)(New SignInService(root))
        Dim initializer As New ModuleInitializer(root)
        initializer.AddServices()
        initializer.Load()

        Dim proxy As ISystemAdminVMProxyService = root.Services.Get(Of ISystemAdminVMProxyService)(True)
        Dim institutions As InstitutionDatasetEntity = proxy.GetInstitutions()
        institutions.InstitutionList = {New Institution With {.isNew = True, .Name = args(0), .InstitutionNr = args(1)}}
        proxy.SaveInstitutions(institutions)
        For Each institution As InstitutionReadonly In proxy.GetInstitutionsReadonly().InstitutionReadonlyList
            Console.WriteLine(institution.InstitutionNr & " " & institution.Name)
        Next
    End Sub

End Module

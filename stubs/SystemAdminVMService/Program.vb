' Stand-in for the vendor management WCF server, which cannot be had here. It serves the module's
' own ISystemAdminVendorManagementService contract at the address in its App.config until it is
' stopped.
Imports System.Configuration
Imports System.Threading

Module Program

    Sub Main()
        Dim address As New Uri(ConfigurationManager.AppSettings("ServiceAddress"))
        Using host = SystemAdminVendorManagementService.Open(address)
            Console.WriteLine("Vendor management stand-in listening at " & address.ToString())
            Thread.Sleep(Timeout.Infinite)
        End Using
    End Sub

End Module

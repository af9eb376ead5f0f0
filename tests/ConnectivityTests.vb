Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The Retry/Cancel dialog needs a display, such as xvfb-run gives.
''' </summary>
<Collection("Server")>
Public Class ConnectivityTests

    Private ReadOnly _server As ServerFixture

    Public Sub New(ByVal server As ServerFixture)
        _server = server
    End Sub

    <Fact>
    Public Sub CommunicationFailureAsksAndRetryRepeatsTheCall()
        Dim proxy = New Shell(signedIn:=True).Proxy
        Dim dialogText As String = Nothing
        Dim user As New Thread(
            Sub()
                Dim dialog As Form = Nothing
                Do Until dialog IsNot Nothing
                    Thread.Sleep(100)
                    dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault()
                Loop
                _server.Start()
                dialog.Invoke(Sub()
                                  dialogText = dialog.Text
                                  dialog.DialogResult = DialogResult.Retry
                              End Sub)
            End Sub) With {.IsBackground = True}
        _server.Dispose()
        user.Start()
        Try
            Assert.NotNull(proxy.GetVendorViolations())
        Catch
            ' No dialog came to retry with, so the other tests get their server back here.
            _server.Start()
            Throw
        End Try
        Assert.Equal("Connectivity Problem", dialogText)
    End Sub

End Class

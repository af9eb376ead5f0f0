' Forwards system-administration vendor-management requests to a WCF client and returns the
' datasets it produces: high risks, violations, status codes, peer-group min/max and weight
' factors, institutions and claim error codes. Every public method follows one template: open a
' fresh client, take the session ID from the injected workitem, call the matching operation, and
' hand back the result. When the server reports that the session does not exist, the method
' re-authenticates through the workitem's authentication service and repeats itself. Other service
' faults come back as plain Exceptions with a combined message. A communication failure asks the
' user to Retry, which repeats the call, or Cancel, which ends the process. The Workitem property
' must be set before any public method is called.
Imports TALMEBEX.Services.SystemAdministration.ServiceInterface
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Services.Base.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports System.Windows.Forms
Imports System.ServiceModel
Imports TALMEBEX.Infrastructure.ServiceInterfaces
Imports TALMEBEX.Services.SystemAdministration

Namespace SystemAdminVMProxyService

    Partial Public Class SystemAdminVMProxyService
        Implements ISystemAdminVMProxyService, IDisposable

#Region "Declarations & Constructor"

        ''' <summary>
        ''' Hold reference to parent workitem object
        ''' </summary>
        Private _workitem As WorkItem
        ''' <summary>
        ''' Connection flag
        ''' </summary>
        Private _isConnected As Boolean

#End Region

#Region "Property To Inject Parent Workitem"

        ''' <summary>
        ''' Property to inject dependency on parent workitem
        ''' </summary>
        <ServiceDependency()> _
        Public WriteOnly Property Workitem() As WorkItem
            Set(ByVal value As WorkItem)
                ' The workitem is the shared state for every later call: the SessionID item, the
                ' root workitem and the authentication service are all read from it at call time,
                ' not cached here. The Get methods dereference it without a null check.
                _workitem = value
                ' get the connected flag set by smart client adapter
                _isConnected = DirectCast(_workitem.Items.Get("Connected"), Boolean)
            End Set
        End Property
#End Region

#Region "Rethrow Exceptions"

        ''' <summary>
        ''' Re-throw an exception after analyzing the exception
        ''' </summary>
        ''' <param name="ex">Exception to process</param>
        Private Function ReThrowException(ByVal ex As Exception) As MsgBoxResult
            ' Every path that reaches the Return overwrites this value; the other branch throws.
            Dim msgboxResult As MsgBoxResult = Nothing

            ' throw specific messages depending on exception type
            If TypeOf ex Is CommunicationException Then
                ' Only prompt user for retry if there is a workitem
                If _workitem IsNot Nothing Then
                    ' The reason text comes from the exception's concrete type, so the dialog
                    ' names the specific WCF failure rather than a generic message.
                    Dim communicationExceptionReason As String = GetCommunicationExceptionReason(DirectCast(ex, CommunicationException))

                    ' MessageBox.Show returns a DialogResult, which is stored in the MsgBoxResult
                    ' by numeric value. Retry and Cancel have the same values in both enums, so
                    ' callers comparing with MsgBoxResult.Retry see the button that was pressed.
                    ' The call blocks the calling thread until the user answers.
                    msgboxResult = MessageBox.Show( _
                    String.Format("The workstation or application cannot communicate with the server." & ControlChars.CrLf & _
                                  "When the connectivity problem has been resolved, press Retry;" & ControlChars.CrLf & _
                                  "otherwise, press Cancel to close the application." & ControlChars.CrLf & ControlChars.CrLf & _
                                  "Reason: {0}", communicationExceptionReason), "Connectivity Problem", MessageBoxButtons.RetryCancel, MessageBoxIcon.Question)
                Else
                    ' With no workitem there is no prompt, and Retry is returned at once, so the
                    ' caller repeats the call immediately and with no limit.
                    msgboxResult = MsgBoxResult.Retry
                End If
            Else
                ' Any exception that is not a CommunicationException is rethrown as a base
                ' Exception with the same Message and the original's InnerException. The original
                ' object and its type are not kept, so handlers further up see only Exception.
                Throw New Exception(ex.Message, ex.InnerException)
            End If

            Return msgboxResult
        End Function

        ''' <summary>
        ''' This overload always throws, so its Object return value is never produced. Overload
        ''' resolution picks it for a variable typed FaultException, which is more specific than
        ''' Exception; the generic fault's overload below is more specific still.
        ''' </summary>
        Private Function ReThrowException(ByVal ex As FaultException) As Object
            ' if we have have a FaultException but not TALMEBEX fault exception then convert it 
            ' any other type of exception will be given back to client as is and client will throw it.
            Throw New Exception(ex.Message, ex.InnerException)
        End Function

        ''' <summary>
        ''' Turns a TALMEBEX service fault into a plain Exception whose message gathers the fault
        ''' text, the detail message and every listed sub-message, and copies the error id into
        ''' Data. Every path ends in a throw.
        ''' </summary>
        Private Sub ReThrowException(ByVal ex As FaultException(Of TALMEBEXServiceException))
            ' A fault without Detail gets the same treatment as the non-generic overload above.
            If ex.Detail IsNot Nothing Then

                ' Get the exception detail
                Dim vmException As String = ex.Message & ControlChars.CrLf & ex.Detail.Message

                ' If the exception contains a list of exceptions, extract the messages
                For Each exceptionItem As String In ex.Detail.Exceptions
                    ' Example: Message "Save failed", Detail.Message "Validation" and Exceptions
                    ' {"A", "B"} give "Save failed", "Validation", "A" and "B" joined by CrLf.
                    vmException = vmException & ControlChars.CrLf & exceptionItem
                Next

                ' Exception strings cannot be longer than 2000 characters
                'BREAK THE TOTAL EXCEPTION - AND DISPLAY 2000 CHARACTERS ONLY
                If vmException.Length > 2000 Then
                    ' Only the first 2000 characters are kept. A 2150-character text loses its
                    ' last 150 characters, which can cut a line partway through.
                    vmException = vmException.Substring(0, 2000)
                End If

                ' The new exception wraps the fault's InnerException, not the fault itself.
                Dim newEx As New Exception(vmException, ex.InnerException)
                ' An ErrorId of zero is treated as no id, and nothing is stored in Data. Example:
                ' ErrorId 57 becomes Data("ErrorID") = 57.
                If newEx.Data IsNot Nothing AndAlso ex.Detail.ErrorId <> 0 Then
                    ' replace the key if alreay present or add new key and value in the data collection of base exception
                    If newEx.Data.Contains("ErrorID") Then
                        ' Data.Add throws on a duplicate key, so an existing key is overwritten
                        ' through the indexer instead. On this freshly built exception the key is
                        ' normally absent, and the Add branch runs.
                        newEx.Data("ErrorID") = ex.Detail.ErrorId
                    Else
                        newEx.Data.Add("ErrorID", ex.Detail.ErrorId)
                    End If
                End If
                ' This is thrown from inside the caller's Catch block, so it leaves the calling
                ' public method and reaches that method's caller.
                Throw newEx
            Else
                ' if we have have a FaultException but not TALMEBEX fault exception then convert it 
                ' any other type of exception will be given back to client as is and client will throw it.
                Throw New Exception(ex.Message, ex.InnerException)
            End If
        End Sub

#End Region

#Region "Communication Exceptions"

        ''' <summary>
        ''' Gets the reason for the CommunicationException
        ''' </summary>
        ''' <param name="ex">CommunicationException</param>
        ''' <returns>String associated with the CommunicationException</returns>
        Private Function GetCommunicationExceptionReason(ByVal ex As CommunicationException) As String
            ' Every branch below assigns this, so the empty start value is never returned.
            Dim exceptionReason As String = String.Empty

            ' The first matching TypeOf wins. A new subtype must be tested before any listed base
            ' type, or the base type's text would be shown instead.
            If TypeOf ex Is ActionNotSupportedException Then
                exceptionReason = "The action related to the operation invoked does not match any action of operations in the server."
            ElseIf TypeOf ex Is AddressAccessDeniedException Then
                exceptionReason = "Access to the address is denied."
            ElseIf TypeOf ex Is AddressAlreadyInUseException Then
                exceptionReason = "Address is unavailable because it is already in use."
            ElseIf TypeOf ex Is ChannelTerminatedException Then
                exceptionReason = "Channel is terminated due to server closing the associated connection."
            ElseIf TypeOf ex Is CommunicationObjectAbortedException Then
                exceptionReason = "The call to a communication object has aborted."
            ElseIf TypeOf ex Is CommunicationObjectFaultedException Then
                exceptionReason = "The call to a communication object has faulted."
            ElseIf TypeOf ex Is System.ServiceModel.Dispatcher.MessageFilterException Then
                ' Fully qualified because System.ServiceModel.Dispatcher is not imported.
                exceptionReason = "The quota of nodes inspected by a filter is exceeded."
            ElseIf TypeOf ex Is EndpointNotFoundException Then
                exceptionReason = "Remote endpoint could not be found or reached."
            ElseIf TypeOf ex Is FaultException Then
                exceptionReason = "SOAP Fault."
            ElseIf TypeOf ex Is PoisonMessageException Then
                exceptionReason = "The Message is deemed poison."
            ElseIf TypeOf ex Is ProtocolException Then
                exceptionReason = "Communication with the remote party is impossible due to mismatched data transfer protocols."
            ElseIf TypeOf ex Is System.ServiceModel.Security.MessageSecurityException Then
                exceptionReason = "Error with the security applied on a message."
            ElseIf TypeOf ex Is System.ServiceModel.Security.SecurityAccessDeniedException Then
                exceptionReason = "Security authorization request failed."
            ElseIf TypeOf ex Is System.ServiceModel.Security.SecurityNegotiationException Then
                exceptionReason = "Error in negotiating the security context for a message."
            ElseIf TypeOf ex Is ServerTooBusyException Then
                exceptionReason = "Server is too busy to accept a message."
            ElseIf TypeOf ex Is ServiceActivationException Then
                exceptionReason = "Service failed to activate."
            Else
                ' Any CommunicationException type not listed shows its own Message unchanged.
                exceptionReason = ex.Message
            End If

            Return exceptionReason
        End Function

#End Region

#Region "CloseApplication"

        ''' <summary>
        ''' Close the current application
        ''' </summary>
        Private Sub CloseApplication()
            ' Environment.Exit ends the whole process with exit code 0 and does not return, so a
            ' Cancel answer shuts the client down rather than failing just the one call.
            Environment.Exit(0)
        End Sub

#End Region

#Region "Interface Functions"

#Region " Retrieve Vendor High Risks"

        ''' <summary>
        ''' Reads the high-risk dataset for the current session. Later methods repeat this Get
        ''' template, so the shared behaviour is explained in this method.
        ''' </summary>
        Public Function GetVendorHighRisks() As HighRiskDatasetEntity Implements ISystemAdminVMProxyService.GetVendorHighRisks

            ' This is returned as Nothing only when the service itself returns Nothing: every
            ' exception path returns, throws or exits the process.
            Dim highRiskDs As HighRiskDatasetEntity = Nothing

            ' Catch order matters. FaultException(Of T) derives from FaultException, which derives
            ' from CommunicationException, so the specific clauses must come first. Otherwise
            ' service faults would fall into the last clause and wrongly open the connectivity
            ' dialog.
            Try

                ' A new client is built on every call, including every retry, and Using disposes
                ' it even when the operation throws.
                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    ' If the workitem holds no SessionID, sessionID keeps its default Guid value
                    ' and is still sent.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The service decides whether the session is valid; a missing session comes
                    ' back as the fault handled below.
                    highRiskDs = proxy.GetHighRisk(sessionID)
                End Using
            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                ' The fault's Message, matched exactly apart from case, is the only signal of an
                ' unknown session. Any other TALMEBEX fault is rethrown.
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' True is stored in the root workitem's Items under the id "SetForLoginAgain"
                    ' before Authenticate runs, so the flag is already present during
                    ' authentication.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' The True argument makes the lookup require the service rather than return
                    ' Nothing when it is absent.
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    ' The repeat call below reads SessionID from the workitem again, so a new
                    ' value stored there during authentication is picked up.
                    authBs.Authenticate()
                    ' If the server again reports the session missing, the whole re-authentication
                    ' cycle repeats with no upper bound.
                    Return GetVendorHighRisks()
                Else
                    ' The static type selects the TALMEBEX overload, which always throws, so
                    ' control never continues past this line.
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                ' Only a CommunicationException makes ReThrowException return here. Every other
                ' exception, including a NullReferenceException from a missing workitem, is
                ' rethrown from inside it.
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        ' Retry repeats the whole method with a fresh client; each press adds one
                        ' level of recursion.
                        Return GetVendorHighRisks()
                    Else
                        ' Any answer other than Retry ends the process.
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return highRiskDs

        End Function

#End Region

#Region "Save Vendor High Risks"

        ''' <summary>
        ''' Sends an edited high-risk dataset and returns the dataset the service sends back. The
        ''' returned object, not entity, carries the server's result. Later Save methods repeat this
        ''' template.
        ''' </summary>
        Public Function SaveVendorHighRisks(entity As HighRiskDatasetEntity) As HighRiskDatasetEntity Implements ISystemAdminVMProxyService.SaveVendorHighRisks

            Dim highRiskDs As HighRiskDatasetEntity = Nothing
            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    ' Unlike the Get methods, this one tolerates a missing workitem; entity then
                    ' keeps whatever SessionID it already carries.
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        ' The entity is stamped with the workitem's current session. Example:
                        ' entity carries session A and the workitem holds B, so the request goes
                        ' out with B. A Nothing entity fails here and reaches the caller as a
                        ' plain Exception via the last Catch.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If
                    End If
                    ' The session check happens on the server, so a stale ID surfaces as the fault
                    ' below.
                    highRiskDs = proxy.SaveHighRisk(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' After re-authentication the entity must carry the new session, because the
                    ' repeat call re-stamps it only when the workitem holds one.
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' If authentication left no SessionID in the workitem, entity is set to the
                    ' default Guid value.
                    entity.SessionID = sessionID
                    ' The recursive result is assigned rather than returned directly, and it still
                    ' reaches the Return below.
                    highRiskDs = SaveVendorHighRisks(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same entity, including any SessionID already stamped
                        ' on it.
                        Return SaveVendorHighRisks(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return highRiskDs

        End Function

#End Region

#Region "Get Vendor Violations"

        ''' <summary>
        ''' Reads the vendor violations dataset for the current session, using the same session,
        ''' fault and retry handling as GetVendorHighRisks.
        ''' </summary>
        Public Function GetVendorViolations() As VendorViolationsDatasetEntity Implements ISystemAdminVMProxyService.GetVendorViolations

            Dim violationsDs As VendorViolationsDatasetEntity = Nothing

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' On success the service's dataset replaces the Nothing start value.
                    violationsDs = proxy.GetVendorViolations(sessionID)
                End Using
            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' The recursive call re-reads SessionID, so the freshly authenticated session
                    ' is used.
                    Return GetVendorViolations()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetVendorViolations()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return violationsDs

        End Function

#End Region

#Region "Save Vendor Violations"

        ''' <summary>
        ''' Saves vendor violations. It keeps the entity's SessionID in step with the workitem
        ''' before sending and after any re-authentication.
        ''' </summary>
        Public Function SaveVendorViolations(entity As VendorViolationsDatasetEntity) As VendorViolationsDatasetEntity Implements ISystemAdminVMProxyService.SaveVendorViolations

            Dim violationsDs As VendorViolationsDatasetEntity = Nothing

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        ' Assignment is skipped when the IDs already match, so an entity already
                        ' on the current session is left untouched.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' The dataset returned by the service, not the one passed in, becomes the
                    ' result.
                    violationsDs = proxy.SaveVendorViolations(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The new session, or the default Guid if none was stored, is written onto the
                    ' entity before the resend.
                    entity.SessionID = sessionID
                    ' This nests one call deeper for each session rejection in a row.
                    violationsDs = SaveVendorViolations(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return SaveVendorViolations(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return violationsDs

        End Function

#End Region

#Region "Get Vendor StatusCode"

        ''' <summary>
        ''' Reads vendor status codes for the current session.
        ''' </summary>
        Public Function GetVendorStatusCode() As VendorStatusCodeDatasetEntity Implements ISystemAdminVMProxyService.GetVendorStatusCode

            ' This starts as an empty instance rather than Nothing. It is still replaced or
            ' bypassed on every path, because exceptions return, throw or exit.
            Dim statusCodeDs As New VendorStatusCodeDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' A valid session hands back the service's dataset in place of the empty
                    ' instance.
                    statusCodeDs = proxy.GetVendorStatusCode(sessionID)

                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' The retried call creates its own empty instance and client.
                    Return GetVendorStatusCode()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetVendorStatusCode()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return statusCodeDs

        End Function

#End Region

#Region "Save Vendor StatusCode"

        ''' <summary>
        ''' Saves vendor status codes and returns the server's version of the dataset.
        ''' </summary>
        Public Function SaveVendorStatusCode(entity As VendorStatusCodeDatasetEntity) As VendorStatusCodeDatasetEntity Implements ISystemAdminVMProxyService.SaveVendorStatusCode

            Dim statusCodeDs As New VendorStatusCodeDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' Whatever SessionID the entity holds at this point, re-stamped or original,
                    ' is what the server checks.
                    statusCodeDs = proxy.SaveVendorStatusCode(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The entity is re-stamped after authentication, so the recursive call sends
                    ' the new session even if the workitem check above is skipped.
                    entity.SessionID = sessionID
                    statusCodeDs = SaveVendorStatusCode(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        ' Retry resends the same entity object, so changes made to it by the
                        ' earlier attempt, such as a re-stamped SessionID, go with it.
                        Return SaveVendorStatusCode(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return statusCodeDs

        End Function

#End Region

#Region "Get Peer Group MinMax"

        ''' <summary>
        ''' Reads peer-group minimum and maximum values for the current session.
        ''' </summary>
        Public Function GetPeerGroupMinMax() As PeergroupMinMaxDatasetEntity Implements ISystemAdminVMProxyService.GetPeerGroupMinMax

            Dim peerGroupMinMaxDs As New PeergroupMinMaxDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' Nothing is transformed here; the returned dataset is passed through to the
                    ' caller.
                    peerGroupMinMaxDs = proxy.GetPeerGroupMinMax(sessionID)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' A session rejection triggers re-authentication and a fresh call.
                    Return GetPeerGroupMinMax()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetPeerGroupMinMax()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return peerGroupMinMaxDs

        End Function

#End Region

#Region "Get Peer Group Weight Factors"

        ''' <summary>
        ''' Reads peer-group weight factors for the current session.
        ''' </summary>
        Public Function GetPeerGroupWeightFactors() As PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVMProxyService.GetPeerGroupWeightFactors

            Dim peerGroupWeightFactorsDs As New PeergroupWeightFactorsDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The service result replaces the empty start instance only when no exception
                    ' occurs.
                    peerGroupWeightFactorsDs = proxy.GetPeerGroupWeightFactors(sessionID)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' Re-authentication and retry follow the same cycle as the other Get methods,
                    ' with no retry limit.
                    Return GetPeerGroupWeightFactors()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetPeerGroupWeightFactors()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return peerGroupWeightFactorsDs

        End Function

#End Region

#Region "Save Peer Group MinMax"

        ''' <summary>
        ''' Saves peer-group minimum and maximum values, stamping the current session on the entity
        ''' first.
        ''' </summary>
        Public Function SavePeerGroupMinMax(entity As PeergroupMinMaxDatasetEntity) As PeergroupMinMaxDatasetEntity Implements ISystemAdminVMProxyService.SavePeerGroupMinMax

            Dim peerGroupMinMaxDs As New PeergroupMinMaxDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        ' The comparison uses Guid equality, so a matching session is not
                        ' reassigned.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' The service's returned dataset becomes the result.
                    peerGroupMinMaxDs = proxy.SavePeerGroupMinMax(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' A repeated session rejection recurses again with the next session read from
                    ' the workitem.
                    peerGroupMinMaxDs = SavePeerGroupMinMax(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return SavePeerGroupMinMax(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return peerGroupMinMaxDs

        End Function

#End Region

#Region "Save Peer Group Weight Factors"

        ''' <summary>
        ''' Saves peer-group weight factors and returns the dataset the server sends back.
        ''' </summary>
        Public Function SavePeerGroupWeightFactors(entity As PeergroupWeightFactorsDatasetEntity) As PeergroupWeightFactorsDatasetEntity Implements ISystemAdminVMProxyService.SavePeerGroupWeightFactors

            Dim peerGroupWeightFactorsDs As New PeergroupWeightFactorsDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        ' When the workitem holds a SessionID, it overrides the one on the entity.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' This is the only remote call in the method; the other paths either re-enter
                    ' the method or leave it.
                    peerGroupWeightFactorsDs = proxy.SavePeerGroupWeightFactors(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' The result of the nested call flows to the Return below.
                    peerGroupWeightFactorsDs = SavePeerGroupWeightFactors(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return SavePeerGroupWeightFactors(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return peerGroupWeightFactorsDs

        End Function

#End Region
#Region "Get Institutions"

        ''' <summary>
        ''' Reads institutions for the current session.
        ''' </summary>
        Public Function GetInstitutions() As InstitutionDatasetEntity Implements ISystemAdminVMProxyService.GetInstitutions

            Dim institutionDS As New InstitutionDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' Any fault thrown by this call is sorted by the Catch clauses in order, from
                    ' most specific to least.
                    institutionDS = proxy.GetInstitutions(sessionID)

                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' After authentication the whole method runs again from the top.
                    Return GetInstitutions()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetInstitutions()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return institutionDS

        End Function

#End Region

#Region "Save Institutions"

        ''' <summary>
        ''' Saves institutions after aligning the entity's SessionID with the workitem.
        ''' </summary>
        Public Function SaveInstitutions(entity As InstitutionDatasetEntity) As InstitutionDatasetEntity Implements ISystemAdminVMProxyService.SaveInstitutions

            Dim institutionDS As New InstitutionDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' The server's reply dataset becomes the return value.
                    institutionDS = proxy.SaveInstitutions(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' One recursion level is added per session rejection in a row.
                    institutionDS = SaveInstitutions(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity with a new client.
                        Return SaveInstitutions(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return institutionDS

        End Function

#End Region

#Region "Get Claim Error Codes"

        ''' <summary>
        ''' Reads claim error codes for the current session.
        ''' </summary>
        Public Function GetClaimErrorCodes() As ClaimErrorCodeDatasetEntity Implements ISystemAdminVMProxyService.GetClaimErrorCodes

            Dim errorCodeDS As New ClaimErrorCodeDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' Success replaces the empty start instance with the service's dataset.
                    errorCodeDS = proxy.GetClaimErrorCodes(sessionID)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' Re-authentication is followed by a full repeat of this method.
                    Return GetClaimErrorCodes()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetClaimErrorCodes()
                    Else
                        CloseApplication()
                    End If
                End If

            Finally
            End Try

            Return errorCodeDS

        End Function

#End Region

#Region "Save Claim Error Codes"

        ''' <summary>
        ''' Saves claim error codes after stamping the workitem's session on the entity.
        ''' </summary>
        Public Function SaveClaimErrorCodes(entity As ClaimErrorCodeDatasetEntity) As ClaimErrorCodeDatasetEntity Implements ISystemAdminVMProxyService.SaveClaimErrorCodes

            Dim errorCodeDS As New ClaimErrorCodeDatasetEntity

            Try

                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then

                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)

                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If

                    End If
                    ' The returned dataset, not entity, reflects what the server stored.
                    errorCodeDS = proxy.SaveClaimErrorCodes(entity)
                End Using

            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionID
                    ' After re-authentication the entity carries the new session into the nested
                    ' call.
                    errorCodeDS = SaveClaimErrorCodes(entity)
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        ' Cancel or any other answer ends the process through CloseApplication
                        ' instead.
                        Return SaveClaimErrorCodes(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try

            Return errorCodeDS

        End Function

#End Region

#Region "GetClaimErrorCodesReadonly"

        ''' <summary>
        ''' Reads the read-only claim error code dataset, which is a separate type from the editable
        ''' one returned by GetClaimErrorCodes.
        ''' </summary>
        Public Function GetClaimErrorCodesReadonly() As ClaimErrorCodeReadonlyDatasetEntity Implements ISystemAdminVMProxyService.GetClaimErrorCodesReadonly
            Dim ds As New ClaimErrorCodeReadonlyDatasetEntity
            Try
                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The service operation is spelled GetClaimErrorCodesReadOnly on the client.
                    ds = proxy.GetClaimErrorCodesReadOnly(sessionID)
                End Using
            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' Re-authentication and retry behave as in the other Get methods.
                    Return GetClaimErrorCodesReadonly()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetClaimErrorCodesReadonly()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ds
        End Function

#End Region

#Region "GetInstitutionsReadonly"

        ''' <summary>
        ''' Reads the read-only institution dataset, using a client operation separate from
        ''' GetInstitutions.
        ''' </summary>
        Public Function GetInstitutionsReadonly() As InstitutionReadonlyDatasetEntity Implements ISystemAdminVMProxyService.GetInstitutionsReadonly
            Dim ds As New InstitutionReadonlyDatasetEntity
            Try
                Using proxy As New SystemAdminVMService.SystemAdminVendorManagementServiceClient
                    Dim sessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The service's dataset replaces the empty start instance on success.
                    ds = proxy.GetInstitutionsReadOnly(sessionID)
                End Using
            Catch exCommunication As FaultException(Of TALMEBEXServiceException)
                If exCommunication.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authBs As Microsoft.Practices.CompositeUI.Services.IAuthenticationService = _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True)
                    authBs.Authenticate()
                    ' The recursive call reads the freshly stored SessionID.
                    Return GetInstitutionsReadonly()
                Else
                    ReThrowException(exCommunication)
                End If
            Catch fault As FaultException
                ' throw messsages per exception type
                ReThrowException(fault)
            Catch ex As Exception
                Dim rc As MsgBoxResult = ReThrowException(ex)
                If Not rc.Equals(Nothing) Then
                    If rc.Equals(MsgBoxResult.Retry) Then
                        Return GetInstitutionsReadonly()
                    Else
                        CloseApplication()
                    End If
                End If
            Finally
            End Try
            Return ds
        End Function

#End Region

#End Region

#Region "IDisposable Support"
        ''' <summary>
        ''' Only Dispose(Boolean) reads or writes this flag.
        ''' </summary>
        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' The branch is empty because the class holds no resources: each client lives only
            ' inside its method's Using block.
            If Not Me.disposedValue Then
            End If
            ' The flag is set unconditionally, so calling Dispose more than once has no further
            ' effect.
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean).
        Public Sub Dispose() Implements IDisposable.Dispose
            ' This passes True to mark an explicit disposal rather than one from a finalizer.
            Dispose(True)
            ' No finalizer is declared in this class, so suppression matters only for a derived
            ' type that adds one.
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

    End Class

End Namespace

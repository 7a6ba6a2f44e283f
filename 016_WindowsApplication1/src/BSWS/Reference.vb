' Client proxy for a SOAP web service whose operations are named for account checks, a password
' change and SMS submission. BSWS offers each operation three ways: a blocking call that passes
' the arguments to the base Invoke and returns the first result as an XmlNode, and two Async
' overloads that pass the same kind of argument array to InvokeAsync with a callback kept per
' operation. That callback copies the finished call's results, error, cancel flag and user state
' into an operation-specific event-args object and raises the matching Completed event. The
' event-args classes keep the raw result array and check for a stored error or cancellation before
' returning it. The class also records whether credentials were set by the caller, so that moving
' the URL off a local port can turn default credentials off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml

Namespace BSWS
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and XML namespace that every request is built
    ''' against; the base SoapHttpClientProtocol does the HTTP transport, XML serialization and
    ''' async bookkeeping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BSWSSoap", [Namespace]:="http://businesssms.co.in/")>  _
    Public Class BSWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call for its operation and reused after that, so repeated
        ''' calls share one delegate; each of the following callback fields follows the same pattern
        ''' for its own operation.
        ''' </summary>
        Private BSAcIsDynamicSenderIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BSAcBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BSAcBalanceExtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BSChangePwdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitSMSDLTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitSMSIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor's URL was
        ''' not a local one; the Url setter reads it to decide whether it may reset credentials on
        ''' its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowing Url property runs its setter while MyBase.Url is
            ' still empty, so IsLocalFileSystemWebService returns False and credentials are left
            ' as they are.
            Me.Url = My.MySettings.Default.BriteRex_2021_BSWS_BSWS
            ' A local endpoint is taken to be host localhost on a port of 1024 or higher; only
            ' that case gets default Windows credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, whose setter also sets the flag to
                ' True, so the flag must be cleared on the next line; swapping the two lines would
                ' leave the credentials marked as caller-chosen.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote URL the credential setting counts as already decided, so later Url
                ' changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the caller never chose
                ' credentials, and the new URL is not local. Example: current host localhost port
                ' 8080, flag False, new URL on another host, so default credentials are turned off
                ' before the address changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is set directly so the flag stays False; going through the
                    ' shadowing setter would mark the change as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the old one has been checked, because the test
                ' above reads MyBase.Url as it was before this assignment.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any caller assignment, even of the current value, sets the flag below, which
                ' stops the Url setter from changing credentials after that.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The Completed events are raised from the per-operation callbacks, which the base class
        ''' runs once an InvokeAsync call finishes; a handler that reads Result gets the stored
        ''' error thrown back to it.
        ''' </summary>
        Public Event BSAcIsDynamicSenderIDCompleted As BSAcIsDynamicSenderIDCompletedEventHandler
        
        Public Event BSAcBalanceCompleted As BSAcBalanceCompletedEventHandler
        
        Public Event BSAcBalanceExtCompleted As BSAcBalanceExtCompletedEventHandler
        
        Public Event BSChangePwdCompleted As BSChangePwdCompletedEventHandler
        
        Public Event SubmitSMSCompleted As SubmitSMSCompletedEventHandler
        
        Public Event SubmitSMSDLTCompleted As SubmitSMSDLTCompletedEventHandler
        
        Public Event SubmitSMSICompleted As SubmitSMSICompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the arguments travel as child elements of one
        ''' element named after the operation in the binding namespace, and the SOAP action header
        ''' carries the first string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/BSAcIsDynamicSenderID", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSAcIsDynamicSenderID(ByVal strID As String, ByVal strPwd As String) As System.Xml.XmlNode
            ' Invoke finds this method's SOAP metadata by the name given, so the name and the
            ' order of the array must match this method's parameters; a fault or transport error
            ' is thrown here to the caller.
            Dim results() As Object = Me.Invoke("BSAcIsDynamicSenderID", New Object() {strID, strPwd})
            ' Element 0 of the result array is the operation's return value; the cast fails if the
            ' reply deserializes to another type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BSAcIsDynamicSenderIDAsync(ByVal strID As String, ByVal strPwd As String)
            ' Passing Nothing as userState starts the call without a token, so it cannot be told
            ' apart from other untagged calls in the completion event.
            Me.BSAcIsDynamicSenderIDAsync(strID, strPwd, Nothing)
        End Sub
        
        Public Overloads Sub BSAcIsDynamicSenderIDAsync(ByVal strID As String, ByVal strPwd As String, ByVal userState As Object)
            ' The callback delegate is created only once and then kept in the field, so later
            ' calls do not allocate a new one.
            If (Me.BSAcIsDynamicSenderIDOperationCompleted Is Nothing) Then
                Me.BSAcIsDynamicSenderIDOperationCompleted = AddressOf Me.OnBSAcIsDynamicSenderIDOperationCompleted
            End If
            ' Returns at once; the base class runs the request and later calls the stored callback
            ' with an InvokeCompletedEventArgs.
            Me.InvokeAsync("BSAcIsDynamicSenderID", New Object() {strID, strPwd}, Me.BSAcIsDynamicSenderIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSAcIsDynamicSenderIDOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, so when nobody has subscribed no event-args
            ' object is built and the completion is dropped.
            If (Not (Me.BSAcIsDynamicSenderIDCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, so the
                ' direct cast is expected to succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied along with Results, so a failed call still raises
                ' the event; the handler finds out through Error or when Result throws.
                RaiseEvent BSAcIsDynamicSenderIDCompleted(Me, New BSAcIsDynamicSenderIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as the other operations; only the action name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/BSAcBalance", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSAcBalance(ByVal strID As String, ByVal strPwd As String) As System.Xml.XmlNode
            ' Takes the same two credential strings as BSAcIsDynamicSenderID, packed in the same
            ' order.
            Dim results() As Object = Me.Invoke("BSAcBalance", New Object() {strID, strPwd})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BSAcBalanceAsync(ByVal strID As String, ByVal strPwd As String)
            Me.BSAcBalanceAsync(strID, strPwd, Nothing)
        End Sub
        
        Public Overloads Sub BSAcBalanceAsync(ByVal strID As String, ByVal strPwd As String, ByVal userState As Object)
            If (Me.BSAcBalanceOperationCompleted Is Nothing) Then
                Me.BSAcBalanceOperationCompleted = AddressOf Me.OnBSAcBalanceOperationCompleted
            End If
            ' The userState given here comes back unchanged on the completion event and is the key
            ' CancelAsync uses to find this call.
            Me.InvokeAsync("BSAcBalance", New Object() {strID, strPwd}, Me.BSAcBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSAcBalanceOperationCompleted(ByVal arg As Object)
            ' Same guard as the other callbacks: with no handler on BSAcBalanceCompleted the
            ' result is discarded.
            If (Not (Me.BSAcBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSAcBalanceCompleted(Me, New BSAcBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/BSAcBalanceExt", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSAcBalanceExt(ByVal strID As String, ByVal strPwd As String) As System.Xml.XmlNode
            ' Takes the same two-string request as BSAcBalance and sends it under its own
            ' operation name.
            Dim results() As Object = Me.Invoke("BSAcBalanceExt", New Object() {strID, strPwd})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BSAcBalanceExtAsync(ByVal strID As String, ByVal strPwd As String)
            Me.BSAcBalanceExtAsync(strID, strPwd, Nothing)
        End Sub
        
        Public Overloads Sub BSAcBalanceExtAsync(ByVal strID As String, ByVal strPwd As String, ByVal userState As Object)
            If (Me.BSAcBalanceExtOperationCompleted Is Nothing) Then
                Me.BSAcBalanceExtOperationCompleted = AddressOf Me.OnBSAcBalanceExtOperationCompleted
            End If
            ' Returns before the reply arrives; the result is delivered only through
            ' BSAcBalanceExtCompleted.
            Me.InvokeAsync("BSAcBalanceExt", New Object() {strID, strPwd}, Me.BSAcBalanceExtOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSAcBalanceExtOperationCompleted(ByVal arg As Object)
            If (Not (Me.BSAcBalanceExtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSAcBalanceExtCompleted(Me, New BSAcBalanceExtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three strings: the account identifier, the current password and the new one, sent
        ''' in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/BSChangePwd", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSChangePwd(ByVal strID As String, ByVal strPwd As String, ByVal strNewPwd As String) As System.Xml.XmlNode
            ' The array order has to follow the signature, because values are matched to request
            ' elements by position.
            Dim results() As Object = Me.Invoke("BSChangePwd", New Object() {strID, strPwd, strNewPwd})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BSChangePwdAsync(ByVal strID As String, ByVal strPwd As String, ByVal strNewPwd As String)
            Me.BSChangePwdAsync(strID, strPwd, strNewPwd, Nothing)
        End Sub
        
        Public Overloads Sub BSChangePwdAsync(ByVal strID As String, ByVal strPwd As String, ByVal strNewPwd As String, ByVal userState As Object)
            If (Me.BSChangePwdOperationCompleted Is Nothing) Then
                Me.BSChangePwdOperationCompleted = AddressOf Me.OnBSChangePwdOperationCompleted
            End If
            ' Same three values as the blocking call, handed to InvokeAsync together with the kept
            ' callback.
            Me.InvokeAsync("BSChangePwd", New Object() {strID, strPwd, strNewPwd}, Me.BSChangePwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSChangePwdOperationCompleted(ByVal arg As Object)
            ' The result reaches callers only if a BSChangePwdCompleted handler is attached when
            ' the call finishes.
            If (Not (Me.BSChangePwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSChangePwdCompleted(Me, New BSChangePwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nine request values, including the integer intRetryMin, which is passed as an Integer
        ''' element rather than a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/SubmitSMS", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitSMS(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strTemplateId As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String) As System.Xml.XmlNode
            ' Values are packed exactly in signature order so each one lands in its matching
            ' request element.
            Dim results() As Object = Me.Invoke("SubmitSMS", New Object() {strID, strPwd, strPhNo, strText, strTemplateId, strSchedule, intRetryMin, strSenderID, strSenderNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub SubmitSMSAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String)
            Me.SubmitSMSAsync(strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The values are packed in the order listed here, and userState follows as the token for
        ''' the completion event and CancelAsync.
        ''' </summary>
        Public Overloads Sub SubmitSMSAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal userState As Object)
            If (Me.SubmitSMSOperationCompleted Is Nothing) Then
                Me.SubmitSMSOperationCompleted = AddressOf Me.OnSubmitSMSOperationCompleted
            End If
            Me.InvokeAsync("SubmitSMS", New Object() {strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo}, Me.SubmitSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitSMSOperationCompleted(ByVal arg As Object)
            ' SubmitSMSCompleted is raised only when a handler is attached; otherwise the outcome,
            ' errors included, goes unseen.
            If (Not (Me.SubmitSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitSMSCompleted(Me, New SubmitSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eleven request values; PE, TM and TemplateId follow the same leading values as
        ''' SubmitSMS.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/SubmitSMSDLT", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitSMSDLT(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal PE As String, ByVal TM As String, ByVal TemplateId As String) As System.Xml.XmlNode
            ' The array must stay in signature order, since Invoke maps values to request elements
            ' by position.
            Dim results() As Object = Me.Invoke("SubmitSMSDLT", New Object() {strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, PE, TM, TemplateId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub SubmitSMSDLTAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal PE As String, ByVal TM As String, ByVal TemplateId As String)
            Me.SubmitSMSDLTAsync(strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, PE, TM, TemplateId, Nothing)
        End Sub
        
        Public Overloads Sub SubmitSMSDLTAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal PE As String, ByVal TM As String, ByVal TemplateId As String, ByVal userState As Object)
            If (Me.SubmitSMSDLTOperationCompleted Is Nothing) Then
                Me.SubmitSMSDLTOperationCompleted = AddressOf Me.OnSubmitSMSDLTOperationCompleted
            End If
            ' Carries the same eleven values as the blocking call, followed by the kept callback
            ' and the caller's token.
            Me.InvokeAsync("SubmitSMSDLT", New Object() {strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, PE, TM, TemplateId}, Me.SubmitSMSDLTOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitSMSDLTOperationCompleted(ByVal arg As Object)
            ' Same guard as the other callbacks: with no SubmitSMSDLTCompleted subscriber nothing
            ' is raised.
            If (Not (Me.SubmitSMSDLTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitSMSDLTCompleted(Me, New SubmitSMSDLTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nine request values, the last being strSubInterface after the shared leading values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://businesssms.co.in/SubmitSMSI", RequestNamespace:="http://businesssms.co.in/", ResponseNamespace:="http://businesssms.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitSMSI(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal strSubInterface As String) As System.Xml.XmlNode
            ' The array must stay in signature order, since values are matched to request elements
            ' by position.
            Dim results() As Object = Me.Invoke("SubmitSMSI", New Object() {strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, strSubInterface})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub SubmitSMSIAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal strSubInterface As String)
            Me.SubmitSMSIAsync(strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, strSubInterface, Nothing)
        End Sub
        
        Public Overloads Sub SubmitSMSIAsync(ByVal strID As String, ByVal strPwd As String, ByVal strPhNo As String, ByVal strText As String, ByVal strSchedule As String, ByVal intRetryMin As Integer, ByVal strSenderID As String, ByVal strSenderNo As String, ByVal strSubInterface As String, ByVal userState As Object)
            If (Me.SubmitSMSIOperationCompleted Is Nothing) Then
                Me.SubmitSMSIOperationCompleted = AddressOf Me.OnSubmitSMSIOperationCompleted
            End If
            ' Returns at once; the reply or fault arrives through SubmitSMSICompleted.
            Me.InvokeAsync("SubmitSMSI", New Object() {strID, strPwd, strPhNo, strText, strSchedule, intRetryMin, strSenderID, strSenderNo, strSubInterface}, Me.SubmitSMSIOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitSMSIOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the finished call is dropped quietly.
            If (Not (Me.SubmitSMSICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitSMSICompleted(Me, New SubmitSMSICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this same userState; that call's Completed
        ''' event then reports Cancelled, and reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the credential rules in the constructor
        ''' and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, which is what lets the constructor's first Url
            ' assignment skip the credential reset.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing needs an absolute URI; a string that cannot be parsed throws here, out of
            ' the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass, and the host match ignores case. Example: localhost on port
            ' 8080 returns True; localhost on port 80, the HTTP default, returns False, and so
            ' does any other host on any port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Completion data for BSAcIsDynamicSenderIDAsync: the base class holds Error, Cancelled and
    ''' UserState, and this class adds the typed Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BSAcIsDynamicSenderIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array from the finished call; it can be Nothing when the call failed or
        ''' was cancelled, so it is read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly's proxy callbacks can build it from a completed
        ''' invocation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws first if the call was cancelled or failed, so a failure comes out here
                ' and not as an error on the array index below.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the XmlNode the service returned, as in the blocking call.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BSAcBalanceAsync; same shape as the other event-args classes, with
    ''' Result typed as XmlNode.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BSAcBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled from InvokeCompletedEventArgs.Results; read only through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Rethrows a stored error or reports cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for BSAcBalanceExtAsync, handled the same way: check the state, then return
    ''' element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BSAcBalanceExtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as given by the callback; no copy is made here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Reading Result after a failed call throws instead of returning Nothing, so
                ' handlers should check Error or Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Returns the first result as the operation's XmlNode reply.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
End Namespace

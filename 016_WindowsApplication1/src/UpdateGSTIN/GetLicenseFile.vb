' Wraps a SOAP licensing web service in a client class whose public methods each send one remote
' operation and return the reply as an XmlNode. Every operation can be called two ways: a blocking
' method that sends the call and returns the first result, or a pair of Async overloads. The Async
' overloads start the call through the base class and later raise a typed Completed event from a
' private callback. The Url and UseDefaultCredentials members share one flag, which decides
' whether switching from a localhost endpoint on a high port to any other address turns default
' credentials off. That flag is set in the constructor.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace UpdateGSTIN
    
    ''' <summary>
    ''' The binding attribute ties this proxy to the service's SOAP binding and XML namespace. For
    ''' every operation, the class keeps one cached completion delegate, one public Completed event,
    ''' a blocking method and two Async overloads. The only state shared across operations is the
    ''' endpoint URL and the credential flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GetLicenseFileSoap", [Namespace]:="http://www.licensing.example/")>  _
    Public Class GetLicenseFile
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field stays Nothing until its operation's first Async call
        ''' creates it. That delegate is then reused by every later Async call of the same
        ''' operation.
        ''' </summary>
        Private CallGetLicenseFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateGSTINOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTPCRNInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateTRCRNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterFreeUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRegisteredUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRegisteredUserProfileRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRegisteredUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a localhost
        ''' endpoint. Once it is true, later Url changes never touch UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application settings. If that endpoint is a localhost
        ''' address on port 1024 or higher, default credentials are switched on without marking them
        ''' as chosen by the caller.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.BriteRex_2016_GalreRenLicense_GetLicenseFile
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter sets the flag to true. Reversing the two lines
                ' would leave the flag true.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marks the credentials as explicit, so moving to another URL later never changes
                ' them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving away from an automatically credentialed local endpoint
        ''' can drop those credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned last, because the test above must read the old URL before it is
                ' replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment made through this property, even of the current value, counts as an
        ''' explicit choice. After it, the Url setter no longer resets credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writes through to the base class and then marks the value as chosen by the
                ' caller, which stops the Url setter from resetting credentials.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only from its private OnXxxOperationCompleted method. A
        ''' handler must therefore be attached before the matching Async call finishes, or that
        ''' result is lost.
        ''' </summary>
        Public Event CallGetLicenseFileCompleted As CallGetLicenseFileCompletedEventHandler
        
        Public Event UpdateGSTINCompleted As UpdateGSTINCompletedEventHandler
        
        Public Event ActivateProductCompleted As ActivateProductCompletedEventHandler
        
        Public Event GetTPCRNInfoCompleted As GetTPCRNInfoCompletedEventHandler
        
        Public Event UpdateProfileCompleted As UpdateProfileCompletedEventHandler
        
        Public Event GenerateTRCRNCompleted As GenerateTRCRNCompletedEventHandler
        
        Public Event RegisterFreeUserCompleted As RegisterFreeUserCompletedEventHandler
        
        Public Event GetRegisteredUserProfileCompleted As GetRegisteredUserProfileCompletedEventHandler
        
        Public Event UpdateRegisteredUserProfileRequestCompleted As UpdateRegisteredUserProfileRequestCompletedEventHandler
        
        Public Event UpdateRegisteredUserProfileCompleted As UpdateRegisteredUserProfileCompletedEventHandler
        
        ''' <summary>
        ''' The attribute maps this method onto the wire element GetLicenseFile and its
        ''' GetLicenseFileResult reply. The method itself is named differently from that element,
        ''' which is why the element names are given here explicitly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/GetLicenseFile", RequestElementName:="GetLicenseFile", RequestNamespace:="http://www.licensing.example/", ResponseElementName:="GetLicenseFileResponse", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CallGetLicenseFile(ByVal strTPCRN As String, ByVal strLocation As String) As <System.Xml.Serialization.XmlElementAttribute("GetLicenseFileResult")> System.Xml.XmlNode
            ' The string passed to Invoke names this proxy method, and the base class reads that
            ' method's SOAP attribute to build the request. Renaming the method without changing
            ' this string breaks the call. The arguments are serialized in array order.
            Dim results() As Object = Me.Invoke("CallGetLicenseFile", New Object() {strTPCRN, strLocation})
            ' The first slot of the results array holds the operation's return value. A SOAP fault
            ' is raised by Invoke before this point, so it never reaches this cast.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state, which leaves callers
        ''' unable to tell concurrent calls apart in the event.
        ''' </summary>
        Public Overloads Sub CallGetLicenseFileAsync(ByVal strTPCRN As String, ByVal strLocation As String)
            Me.CallGetLicenseFileAsync(strTPCRN, strLocation, Nothing)
        End Sub
        
        Public Overloads Sub CallGetLicenseFileAsync(ByVal strTPCRN As String, ByVal strLocation As String, ByVal userState As Object)
            ' Creates the completion delegate on first use. Every later call passes the same
            ' cached instance to InvokeAsync.
            If (Me.CallGetLicenseFileOperationCompleted Is Nothing) Then
                Me.CallGetLicenseFileOperationCompleted = AddressOf Me.OnCallGetLicenseFileOperationCompleted
            End If
            ' Returns without waiting. When the reply, fault or cancellation arrives, the base
            ' class calls the cached delegate with an InvokeCompletedEventArgs that carries
            ' userState back to the caller.
            Me.InvokeAsync("CallGetLicenseFile", New Object() {strTPCRN, strLocation}, Me.CallGetLicenseFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends. It converts the base class's generic completion
        ''' data into this operation's typed event arguments.
        ''' </summary>
        Private Sub OnCallGetLicenseFileOperationCompleted(ByVal arg As Object)
            ' CallGetLicenseFileCompletedEvent is the backing field that Visual Basic creates for
            ' the event. When it is Nothing, no handler is attached, and the result or error is
            ' discarded without notice.
            If (Not (Me.CallGetLicenseFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array, the error, the cancel flag and the caller's state
                ' through unchanged. The event argument class reads the XmlNode from these
                ' results.
                RaiseEvent CallGetLicenseFileCompleted(Me, New CallGetLicenseFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The element names are left out, so the request and response elements default to the
        ''' method name, UpdateGSTIN and UpdateGSTINResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/UpdateGSTIN", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateGSTIN(ByVal strTPCRN As String, ByVal strGSTIN As String) As System.Xml.XmlNode
            ' Sends strTPCRN and strGSTIN in that order. That order must match the parameter order
            ' of this method, which the base class uses to name the XML child elements.
            Dim results() As Object = Me.Invoke("UpdateGSTIN", New Object() {strTPCRN, strGSTIN})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateGSTINAsync(ByVal strTPCRN As String, ByVal strGSTIN As String)
            Me.UpdateGSTINAsync(strTPCRN, strGSTIN, Nothing)
        End Sub
        
        Public Overloads Sub UpdateGSTINAsync(ByVal strTPCRN As String, ByVal strGSTIN As String, ByVal userState As Object)
            If (Me.UpdateGSTINOperationCompleted Is Nothing) Then
                Me.UpdateGSTINOperationCompleted = AddressOf Me.OnUpdateGSTINOperationCompleted
            End If
            Me.InvokeAsync("UpdateGSTIN", New Object() {strTPCRN, strGSTIN}, Me.UpdateGSTINOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateGSTINOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateGSTINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateGSTINCompleted(Me, New UpdateGSTINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes six string arguments that travel as separate XML elements. Their positions in the
        ''' object array below must stay aligned with the parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/ActivateProduct", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateProduct(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String) As System.Xml.XmlNode
            ' The array order mirrors the signature exactly. Swapping two entries would put each
            ' value under the wrong element name without any compile-time error.
            Dim results() As Object = Me.Invoke("ActivateProduct", New Object() {strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ActivateProductAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String)
            Me.ActivateProductAsync(strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName, Nothing)
        End Sub
        
        Public Overloads Sub ActivateProductAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String, ByVal userState As Object)
            If (Me.ActivateProductOperationCompleted Is Nothing) Then
                Me.ActivateProductOperationCompleted = AddressOf Me.OnActivateProductOperationCompleted
            End If
            ' Uses the same six-entry array order as the blocking call, plus the cached delegate
            ' and the caller's state.
            Me.InvokeAsync("ActivateProduct", New Object() {strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName}, Me.ActivateProductOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ActivateProductCompleted only when a handler is attached. Otherwise the outcome
        ''' is dropped.
        ''' </summary>
        Private Sub OnActivateProductOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateProductCompleted(Me, New ActivateProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends strTPCRN and strPassword as two wrapped elements and returns the reply node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/GetTPCRNInfo", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTPCRNInfo(ByVal strTPCRN As String, ByVal strPassword As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetTPCRNInfo", New Object() {strTPCRN, strPassword})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetTPCRNInfoAsync(ByVal strTPCRN As String, ByVal strPassword As String)
            Me.GetTPCRNInfoAsync(strTPCRN, strPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses one cached delegate for every GetTPCRNInfo request started on this instance.
        ''' </summary>
        Public Overloads Sub GetTPCRNInfoAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal userState As Object)
            If (Me.GetTPCRNInfoOperationCompleted Is Nothing) Then
                Me.GetTPCRNInfoOperationCompleted = AddressOf Me.OnGetTPCRNInfoOperationCompleted
            End If
            Me.InvokeAsync("GetTPCRNInfo", New Object() {strTPCRN, strPassword}, Me.GetTPCRNInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTPCRNInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTPCRNInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTPCRNInfoCompleted(Me, New GetTPCRNInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the string-only operations, this one serializes a ProfileInfo object as a nested
        ''' XML element alongside the two strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/UpdateProfile", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfile(ByVal strTPCRN As String, ByVal strPassword As String, ByVal objProfileInfo As ProfileInfo) As System.Xml.XmlNode
            ' objProfileInfo is serialized as the third element. Its public members decide what
            ' the service receives.
            Dim results() As Object = Me.Invoke("UpdateProfile", New Object() {strTPCRN, strPassword, objProfileInfo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateProfileAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal objProfileInfo As ProfileInfo)
            Me.UpdateProfileAsync(strTPCRN, strPassword, objProfileInfo, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProfileAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal objProfileInfo As ProfileInfo, ByVal userState As Object)
            If (Me.UpdateProfileOperationCompleted Is Nothing) Then
                Me.UpdateProfileOperationCompleted = AddressOf Me.OnUpdateProfileOperationCompleted
            End If
            ' The ProfileInfo instance is serialized when the request is sent. Changing it right
            ' after this call returns can therefore race with that serialization.
            Me.InvokeAsync("UpdateProfile", New Object() {strTPCRN, strPassword, objProfileInfo}, Me.UpdateProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProfileCompleted(Me, New UpdateProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike most operations here, this one sends no strTPCRN, only strPassword and strState.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/GenerateTRCRN", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateTRCRN(ByVal strPassword As String, ByVal strState As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GenerateTRCRN", New Object() {strPassword, strState})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GenerateTRCRNAsync(ByVal strPassword As String, ByVal strState As String)
            Me.GenerateTRCRNAsync(strPassword, strState, Nothing)
        End Sub
        
        Public Overloads Sub GenerateTRCRNAsync(ByVal strPassword As String, ByVal strState As String, ByVal userState As Object)
            If (Me.GenerateTRCRNOperationCompleted Is Nothing) Then
                Me.GenerateTRCRNOperationCompleted = AddressOf Me.OnGenerateTRCRNOperationCompleted
            End If
            ' Starts GenerateTRCRN in the background with the same two-entry argument order as the
            ' blocking call.
            Me.InvokeAsync("GenerateTRCRN", New Object() {strPassword, strState}, Me.GenerateTRCRNOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateTRCRNOperationCompleted(ByVal arg As Object)
            If (Not (Me.GenerateTRCRNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerateTRCRNCompleted(Me, New GenerateTRCRNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends five strings (email, mobile, product code, site key and PC name) in that order,
        ''' and returns the reply node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/RegisterFreeUser", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterFreeUser(ByVal strEmail As String, ByVal strMobile As String, ByVal strProductCode As String, ByVal strSitekey As String, ByVal strPCName As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("RegisterFreeUser", New Object() {strEmail, strMobile, strProductCode, strSitekey, strPCName})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RegisterFreeUserAsync(ByVal strEmail As String, ByVal strMobile As String, ByVal strProductCode As String, ByVal strSitekey As String, ByVal strPCName As String)
            Me.RegisterFreeUserAsync(strEmail, strMobile, strProductCode, strSitekey, strPCName, Nothing)
        End Sub
        
        Public Overloads Sub RegisterFreeUserAsync(ByVal strEmail As String, ByVal strMobile As String, ByVal strProductCode As String, ByVal strSitekey As String, ByVal strPCName As String, ByVal userState As Object)
            If (Me.RegisterFreeUserOperationCompleted Is Nothing) Then
                Me.RegisterFreeUserOperationCompleted = AddressOf Me.OnRegisterFreeUserOperationCompleted
            End If
            ' The five-entry array matches the order used by the blocking RegisterFreeUser call.
            Me.InvokeAsync("RegisterFreeUser", New Object() {strEmail, strMobile, strProductCode, strSitekey, strPCName}, Me.RegisterFreeUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterFreeUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterFreeUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterFreeUserCompleted(Me, New RegisterFreeUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a profile by a single value, strMobile, and returns the service's XML reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/GetRegisteredUserProfile", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRegisteredUserProfile(ByVal strMobile As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetRegisteredUserProfile", New Object() {strMobile})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRegisteredUserProfileAsync(ByVal strMobile As String)
            Me.GetRegisteredUserProfileAsync(strMobile, Nothing)
        End Sub
        
        Public Overloads Sub GetRegisteredUserProfileAsync(ByVal strMobile As String, ByVal userState As Object)
            If (Me.GetRegisteredUserProfileOperationCompleted Is Nothing) Then
                Me.GetRegisteredUserProfileOperationCompleted = AddressOf Me.OnGetRegisteredUserProfileOperationCompleted
            End If
            ' A one-entry array still has to be an array, because the base class always takes the
            ' arguments as an object list.
            Me.InvokeAsync("GetRegisteredUserProfile", New Object() {strMobile}, Me.GetRegisteredUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRegisteredUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRegisteredUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRegisteredUserProfileCompleted(Me, New GetRegisteredUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only strMobile. The reply node is returned for the caller to inspect.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/UpdateRegisteredUserProfileRequest", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRegisteredUserProfileRequest(ByVal strMobile As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("UpdateRegisteredUserProfileRequest", New Object() {strMobile})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateRegisteredUserProfileRequestAsync(ByVal strMobile As String)
            Me.UpdateRegisteredUserProfileRequestAsync(strMobile, Nothing)
        End Sub
        
        Public Overloads Sub UpdateRegisteredUserProfileRequestAsync(ByVal strMobile As String, ByVal userState As Object)
            If (Me.UpdateRegisteredUserProfileRequestOperationCompleted Is Nothing) Then
                Me.UpdateRegisteredUserProfileRequestOperationCompleted = AddressOf Me.OnUpdateRegisteredUserProfileRequestOperationCompleted
            End If
            Me.InvokeAsync("UpdateRegisteredUserProfileRequest", New Object() {strMobile}, Me.UpdateRegisteredUserProfileRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRegisteredUserProfileRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRegisteredUserProfileRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRegisteredUserProfileRequestCompleted(Me, New UpdateRegisteredUserProfileRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends strMobile, strOTP and a serialized FreeLicenseRegisteredUser object, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/UpdateRegisteredUserProfile", RequestNamespace:="http://www.licensing.example/", ResponseNamespace:="http://www.licensing.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRegisteredUserProfile(ByVal strMobile As String, ByVal strOTP As String, ByVal objUserProfile As FreeLicenseRegisteredUser) As System.Xml.XmlNode
            ' objUserProfile becomes the third XML element, built from its public serializable
            ' members.
            Dim results() As Object = Me.Invoke("UpdateRegisteredUserProfile", New Object() {strMobile, strOTP, objUserProfile})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateRegisteredUserProfileAsync(ByVal strMobile As String, ByVal strOTP As String, ByVal objUserProfile As FreeLicenseRegisteredUser)
            Me.UpdateRegisteredUserProfileAsync(strMobile, strOTP, objUserProfile, Nothing)
        End Sub
        
        Public Overloads Sub UpdateRegisteredUserProfileAsync(ByVal strMobile As String, ByVal strOTP As String, ByVal objUserProfile As FreeLicenseRegisteredUser, ByVal userState As Object)
            If (Me.UpdateRegisteredUserProfileOperationCompleted Is Nothing) Then
                Me.UpdateRegisteredUserProfileOperationCompleted = AddressOf Me.OnUpdateRegisteredUserProfileOperationCompleted
            End If
            ' Starts the update asynchronously with the same three-entry argument order as the
            ' blocking version.
            Me.InvokeAsync("UpdateRegisteredUserProfile", New Object() {strMobile, strOTP, objUserProfile}, Me.UpdateRegisteredUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRegisteredUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRegisteredUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRegisteredUserProfileCompleted(Me, New UpdateRegisteredUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. The pending call that was started with the same userState
        ''' then ends, and its Completed event reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is "localhost", compared without regard to
        ''' case, and its port is 1024 or higher. Both the constructor and the Url setter use this
        ''' test to decide credential handling.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the shared empty-string instance return false before any URI parsing is
            ' attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
End Namespace

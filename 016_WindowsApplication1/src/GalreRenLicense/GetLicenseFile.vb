' Wraps a remote SOAP licensing and registration service so that the application can call it
' synchronously or asynchronously. Each service operation has three parts. A blocking method
' passes its arguments to the inherited Invoke and returns the first result as an XmlNode. A pair
' of Async overloads passes the same arguments to InvokeAsync with a cached completion delegate. A
' private handler turns the finished call into the matching Completed event. The constructor and
' the shadowed Url and UseDefaultCredentials properties share one flag, which decides whether
' default Windows credentials follow the endpoint when it moves to or from a localhost URL.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GalreRenLicense
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and XML namespace that every operation below
    ''' inherits. The base SoapHttpClientProtocol does the HTTP transport and the XML serialization
    ''' of arguments and results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GetLicenseFileSoap", [Namespace]:="http://www.galreren.co.in/")>  _
    Public Class GetLicenseFile
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callbacks, one for each operation. Each starts as Nothing and is
        ''' filled on the first Async call, so one delegate instance is reused for every later call
        ''' of that operation.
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
        ''' Is True once credentials have been chosen deliberately, or when the endpoint is not
        ''' local. While it is False, the Url setter may turn default credentials off when the
        ''' endpoint leaves localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Loads the endpoint from application settings and sets up credentials before any call can
        ''' be made.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is still unset here, so the local
            ' check inside the setter returns False and only the assignment takes effect.
            Me.Url = My.MySettings.Default.BriteRex_2016_GalreRenLicense_GetLicenseFile
            ' A local endpoint on a high port gets the current Windows identity by default. The
            ' flag is then cleared so that a later move to a remote URL can undo this automatic
            ' choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the line above, because the UseDefaultCredentials setter sets
                ' the flag to True. Without this reset the flag would say the credentials were
                ' chosen explicitly, and the Url setter would never clear them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote or empty endpoint the flag is set to True, so later Url changes
                ' never change the credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also drop credentials that were
        ''' turned on only because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly rather than through the shadowed property, so that
                    ' the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by outside code counts as a deliberate
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After any direct assignment, Url changes stop changing the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event per operation. Each is raised only from its private completion handler, after
        ''' the matching Async call finishes, fails or is cancelled.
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
        ''' RequestElementName sets the wire element to GetLicenseFile, and the XmlElement attribute
        ''' on the return reads the GetLicenseFileResult element. The .NET method name is
        ''' CallGetLicenseFile, and that name is what Invoke must receive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/GetLicenseFile", RequestElementName:="GetLicenseFile", RequestNamespace:="http://www.galreren.co.in/", ResponseElementName:="GetLicenseFileResponse", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CallGetLicenseFile(ByVal strTPCRN As String, ByVal strLocation As String) As <System.Xml.Serialization.XmlElementAttribute("GetLicenseFileResult")> System.Xml.XmlNode
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly. The argument array must follow the parameter order. A
            ' SOAP fault or transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("CallGetLicenseFile", New Object() {strTPCRN, strLocation})
            ' The wrapped response has a single result part, so index 0 is the whole result. A
            ' missing result element gives Nothing, which CType passes through unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the call cannot later be singled out by
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub CallGetLicenseFileAsync(ByVal strTPCRN As String, ByVal strLocation As String)
            Me.CallGetLicenseFileAsync(strTPCRN, strLocation, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The result arrives through CallGetLicenseFileCompleted, together with
        ''' the userState given here, so that a handler can tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub CallGetLicenseFileAsync(ByVal strTPCRN As String, ByVal strLocation As String, ByVal userState As Object)
            ' Creates the delegate lazily and keeps it in a field, so repeated calls do not build
            ' new delegates.
            If (Me.CallGetLicenseFileOperationCompleted Is Nothing) Then
                Me.CallGetLicenseFileOperationCompleted = AddressOf Me.OnCallGetLicenseFileOperationCompleted
            End If
            ' InvokeAsync records the current synchronization context. The completion callback is
            ' posted back through it, so for a call started on a UI thread the handler runs on
            ' that thread.
            Me.InvokeAsync("CallGetLicenseFile", New Object() {strTPCRN, strLocation}, Me.CallGetLicenseFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as a plain Object, because
        ''' SendOrPostCallback takes a single Object parameter.
        ''' </summary>
        Private Sub OnCallGetLicenseFileOperationCompleted(ByVal arg As Object)
            ' CallGetLicenseFileCompletedEvent is the hidden backing delegate that VB creates for
            ' the event. When no handler is attached, the result, including any error, is dropped
            ' without notice.
            If (Not (Me.CallGetLicenseFileCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class always posts InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the raw results array, the error, the cancelled flag and the user
                ' state. Reading the typed result is left to the event-args class.
                RaiseEvent CallGetLicenseFileCompleted(Me, New CallGetLicenseFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No RequestElementName is given, so the request element defaults to the method name
        ''' UpdateGSTIN.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/UpdateGSTIN", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateGSTIN(ByVal strTPCRN As String, ByVal strGSTIN As String) As System.Xml.XmlNode
            ' Sends the two strings in declared order, first strTPCRN and then strGSTIN. The
            ' service sees them as child elements of the wrapper element.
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
            ' Uses the same argument order as the blocking UpdateGSTIN, so both paths produce the
            ' same request.
            Me.InvokeAsync("UpdateGSTIN", New Object() {strTPCRN, strGSTIN}, Me.UpdateGSTINOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateGSTINOperationCompleted(ByVal arg As Object)
            ' Raises UpdateGSTINCompleted only when a handler is attached. Otherwise the finished
            ' call leaves no trace.
            If (Not (Me.UpdateGSTINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateGSTINCompleted(Me, New UpdateGSTINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/ActivateProduct", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateProduct(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String) As System.Xml.XmlNode
            ' Sends six strings in the declared order. Swapping any two here, or in the Async
            ' overload, would silently send values under the wrong element names.
            Dim results() As Object = Me.Invoke("ActivateProduct", New Object() {strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards all six arguments unchanged with a Nothing user state.
        ''' </summary>
        Public Overloads Sub ActivateProductAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String)
            Me.ActivateProductAsync(strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Because every argument is a string, a mistake in the order of the array below would
        ''' still compile. Keep it identical to the one in ActivateProduct.
        ''' </summary>
        Public Overloads Sub ActivateProductAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String, ByVal userState As Object)
            If (Me.ActivateProductOperationCompleted Is Nothing) Then
                Me.ActivateProductOperationCompleted = AddressOf Me.OnActivateProductOperationCompleted
            End If
            Me.InvokeAsync("ActivateProduct", New Object() {strTPCRN, strPassword, strLocation, strProductName, strSiteKey, strClientPCName}, Me.ActivateProductOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateProductOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ActivateProductCompleted carries the same results, error, cancelled flag and
                ' user state that the base class reported.
                RaiseEvent ActivateProductCompleted(Me, New ActivateProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/GetTPCRNInfo", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTPCRNInfo(ByVal strTPCRN As String, ByVal strPassword As String) As System.Xml.XmlNode
            ' Takes the same strTPCRN and strPassword pair that ActivateProduct and UpdateProfile
            ' begin with, and returns the service's reply node.
            Dim results() As Object = Me.Invoke("GetTPCRNInfo", New Object() {strTPCRN, strPassword})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetTPCRNInfoAsync(ByVal strTPCRN As String, ByVal strPassword As String)
            Me.GetTPCRNInfoAsync(strTPCRN, strPassword, Nothing)
        End Sub
        
        Public Overloads Sub GetTPCRNInfoAsync(ByVal strTPCRN As String, ByVal strPassword As String, ByVal userState As Object)
            If (Me.GetTPCRNInfoOperationCompleted Is Nothing) Then
                Me.GetTPCRNInfoOperationCompleted = AddressOf Me.OnGetTPCRNInfoOperationCompleted
            End If
            ' Sends the two strings in the same order as the blocking GetTPCRNInfo call.
            Me.InvokeAsync("GetTPCRNInfo", New Object() {strTPCRN, strPassword}, Me.GetTPCRNInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTPCRNInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTPCRNInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTPCRNInfoCompleted(Me, New GetTPCRNInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, one argument here is a ProfileInfo object. The base class
        ''' serializes it to XML with XmlSerializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/UpdateProfile", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfile(ByVal strTPCRN As String, ByVal strPassword As String, ByVal objProfileInfo As ProfileInfo) As System.Xml.XmlNode
            ' objProfileInfo is serialized as the third wrapped element. A Nothing value is sent
            ' as an empty or nil element instead of causing an error on this side.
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
            ' Serialization of objProfileInfo happens when the request is written, not at the
            ' moment this method returns. Changing the object right after this call can therefore
            ' change what is sent.
            Me.InvokeAsync("UpdateProfile", New Object() {strTPCRN, strPassword, objProfileInfo}, Me.UpdateProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProfileCompleted(Me, New UpdateProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/GenerateTRCRN", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateTRCRN(ByVal strPassword As String, ByVal strState As String) As System.Xml.XmlNode
            ' Takes no TPCRN, only strPassword and strState, in that order.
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
            ' Sends the two strings in the same order as GenerateTRCRN.
            Me.InvokeAsync("GenerateTRCRN", New Object() {strPassword, strState}, Me.GenerateTRCRNOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateTRCRNOperationCompleted(ByVal arg As Object)
            If (Not (Me.GenerateTRCRNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerateTRCRNCompleted(Me, New GenerateTRCRNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/RegisterFreeUser", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterFreeUser(ByVal strEmail As String, ByVal strMobile As String, ByVal strProductCode As String, ByVal strSitekey As String, ByVal strPCName As String) As System.Xml.XmlNode
            ' Sends five strings in declared order: e-mail, mobile, product code, site key and PC
            ' name.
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
            ' Keep this argument order in step with the blocking RegisterFreeUser. All five values
            ' are strings, so the compiler cannot catch a swap.
            Me.InvokeAsync("RegisterFreeUser", New Object() {strEmail, strMobile, strProductCode, strSitekey, strPCName}, Me.RegisterFreeUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterFreeUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterFreeUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterFreeUserCompleted(Me, New RegisterFreeUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/GetRegisteredUserProfile", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRegisteredUserProfile(ByVal strMobile As String) As System.Xml.XmlNode
            ' The single strMobile argument is the only key sent for this lookup.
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
            ' A one-element argument array, the same as in the blocking GetRegisteredUserProfile.
            Me.InvokeAsync("GetRegisteredUserProfile", New Object() {strMobile}, Me.GetRegisteredUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRegisteredUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRegisteredUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRegisteredUserProfileCompleted(Me, New GetRegisteredUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/UpdateRegisteredUserProfileRequest", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRegisteredUserProfileRequest(ByVal strMobile As String) As System.Xml.XmlNode
            ' Takes only strMobile, like GetRegisteredUserProfile. The reply node is returned to
            ' the caller as is.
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
            ' Uses the same single-argument array as the blocking call.
            Me.InvokeAsync("UpdateRegisteredUserProfileRequest", New Object() {strMobile}, Me.UpdateRegisteredUserProfileRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRegisteredUserProfileRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRegisteredUserProfileRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRegisteredUserProfileRequestCompleted(Me, New UpdateRegisteredUserProfileRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.galreren.co.in/UpdateRegisteredUserProfile", RequestNamespace:="http://www.galreren.co.in/", ResponseNamespace:="http://www.galreren.co.in/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRegisteredUserProfile(ByVal strMobile As String, ByVal strOTP As String, ByVal objUserProfile As FreeLicenseRegisteredUser) As System.Xml.XmlNode
            ' strOTP is sent as its own element between strMobile and the serialized
            ' FreeLicenseRegisteredUser object.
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
            ' objUserProfile goes through XmlSerializer in the same way as the ProfileInfo
            ' argument of UpdateProfile.
            Me.InvokeAsync("UpdateRegisteredUserProfile", New Object() {strMobile, strOTP, objUserProfile}, Me.UpdateRegisteredUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRegisteredUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRegisteredUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateRegisteredUserProfileCompleted with the base-class results, error,
                ' cancelled flag and user state.
                RaiseEvent UpdateRegisteredUserProfileCompleted(Me, New UpdateRegisteredUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the one pending Async call that was started with this same userState object. Its
        ''' Completed event still fires, with Cancelled set to True. Calls started through the
        ''' overloads that pass Nothing cannot be targeted this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint. Only a host spelled localhost, in any
        ''' letter case, together with a port of 1024 or higher, qualifies.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' The check for Nothing comes first because New Uri throws on a null string. In that
            ' case False is returned, so credentials are not changed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any string that is not a well-formed absolute URI makes this constructor throw. That
            ' exception reaches the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host or port counts as remote, so default credentials are not switched
            ' on automatically.
            Return false
        End Function
    End Class
    
End Namespace

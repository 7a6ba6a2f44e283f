' Holds the data records and completion plumbing for a licensing web service. ProfileInfo and
' FreeLicenseRegisteredUser are XML-serializable carriers of a user's contact, address, GSTIN and
' other details, placed in the service's XML namespace. Each CompletedEventArgs class is built
' from a results array, an exception, a cancelled flag and a user state. Its Result property
' rethrows any recorded failure first and only then returns the first result as an XmlNode. The
' delegates at the end bind each of those event-args types to a completion handler of the same
' operation name.
Namespace UpdateGSTIN
    
    ''' <summary>
    ''' Property bag for a user profile with two contact persons, two mobile numbers, interest flags
    ''' and a tax-payer count. XmlType puts its serialized form in the service's licensing
    ''' namespace, so renaming a property or changing that namespace changes the XML the other side
    ''' receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.licensing.example/")>  _
    Public Class ProfileInfo
        
        ''' <summary>
        ''' Every property below stores straight into its own backing field with no validation,
        ''' trimming or defaulting, so any string, including Nothing or an empty string, is kept
        ''' exactly as given.
        ''' </summary>
        Private emailField As String
        
        Private companyNameField As String
        
        ''' <summary>
        ''' Prefixes and contact persons come in two numbered pairs stored as four independent
        ''' strings; nothing here links a prefix to its person, so each is set and read on its own.
        ''' </summary>
        Private prefixCP1Field As String
        
        Private contactPerson1Field As String
        
        Private prefixCP2Field As String
        
        Private contactPerson2Field As String
        
        Private mobileNo1Field As String
        
        Private mobileNo2Field As String
        
        ''' <summary>
        ''' The STD number and the phone number are kept as separate strings; no combining or format
        ''' check happens in this class.
        ''' </summary>
        Private sTDNoField As String
        
        Private phoneNoField As String
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private address3Field As String
        
        Private cityField As String
        
        Private gSTINField As String
        
        ''' <summary>
        ''' Pin is a String rather than a number, so leading zeros are kept and no numeric range
        ''' applies.
        ''' </summary>
        Private pinField As String
        
        Private professionField As String
        
        ''' <summary>
        ''' The four Boolean flags start as False on a new instance, so a flag that is never set
        ''' still has a value, false, rather than being absent.
        ''' </summary>
        Private interestedGSTDesktopField As Boolean
        
        Private interestedGSTWebField As Boolean
        
        Private interestedCloudDBField As Boolean
        
        Private installedGSTDesktopApplField As Boolean
        
        ''' <summary>
        ''' NoOfTaxPayer starts at 0; an Integer cannot be Nothing, so zero is indistinguishable
        ''' from a count that was never set.
        ''' </summary>
        Private noOfTaxPayerField As Integer
        
        ''' <summary>
        ''' Like every property in this class, Email is public and read/write, which is what
        ''' XmlSerializer needs in order to write and read it as an element. A String left unset is
        ''' Nothing and is omitted from the serialized output, while an empty string is written as
        ''' an empty element.
        ''' </summary>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property PrefixCP1() As String
            Get
                Return Me.prefixCP1Field
            End Get
            Set
                Me.prefixCP1Field = value
            End Set
        End Property
        
        Public Property ContactPerson1() As String
            Get
                Return Me.contactPerson1Field
            End Get
            Set
                Me.contactPerson1Field = value
            End Set
        End Property
        
        Public Property PrefixCP2() As String
            Get
                Return Me.prefixCP2Field
            End Get
            Set
                Me.prefixCP2Field = value
            End Set
        End Property
        
        Public Property ContactPerson2() As String
            Get
                Return Me.contactPerson2Field
            End Get
            Set
                Me.contactPerson2Field = value
            End Set
        End Property
        
        Public Property MobileNo1() As String
            Get
                Return Me.mobileNo1Field
            End Get
            Set
                Me.mobileNo1Field = value
            End Set
        End Property
        
        Public Property MobileNo2() As String
            Get
                Return Me.mobileNo2Field
            End Get
            Set
                Me.mobileNo2Field = value
            End Set
        End Property
        
        Public Property STDNo() As String
            Get
                Return Me.sTDNoField
            End Get
            Set
                Me.sTDNoField = value
            End Set
        End Property
        
        Public Property PhoneNo() As String
            Get
                Return Me.phoneNoField
            End Get
            Set
                Me.phoneNoField = value
            End Set
        End Property
        
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' GSTIN is stored as a plain string with no length or format check. The property of the
        ''' same name in FreeLicenseRegisteredUser is independent of this one, and nothing here
        ''' copies a value between the two classes.
        ''' </summary>
        Public Property GSTIN() As String
            Get
                Return Me.gSTINField
            End Get
            Set
                Me.gSTINField = value
            End Set
        End Property
        
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        Public Property Profession() As String
            Get
                Return Me.professionField
            End Get
            Set
                Me.professionField = value
            End Set
        End Property
        
        Public Property InterestedGSTDesktop() As Boolean
            Get
                Return Me.interestedGSTDesktopField
            End Get
            Set
                Me.interestedGSTDesktopField = value
            End Set
        End Property
        
        Public Property InterestedGSTWeb() As Boolean
            Get
                Return Me.interestedGSTWebField
            End Get
            Set
                Me.interestedGSTWebField = value
            End Set
        End Property
        
        Public Property InterestedCloudDB() As Boolean
            Get
                Return Me.interestedCloudDBField
            End Get
            Set
                Me.interestedCloudDBField = value
            End Set
        End Property
        
        Public Property InstalledGSTDesktopAppl() As Boolean
            Get
                Return Me.installedGSTDesktopApplField
            End Get
            Set
                Me.installedGSTDesktopApplField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the only Integer property. With XmlSerializer it is written as plain digits; for
        ''' example, a value of 3 becomes a NoOfTaxPayer element containing 3.
        ''' </summary>
        Public Property NoOfTaxPayer() As Integer
            Get
                Return Me.noOfTaxPayerField
            End Get
            Set
                Me.noOfTaxPayerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Registration record for a free-license user. Compared with ProfileInfo it has a single
    ''' contact person and a single mobile number, adds state, website, organisation type and a
    ''' remark, and has no interest flags or tax-payer count. Every member is a String, so all of
    ''' them are Nothing on a new instance until they are set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.licensing.example/")>  _
    Public Class FreeLicenseRegisteredUser
        
        ''' <summary>
        ''' EmailID and MobileNo are single values here, unlike ProfileInfo's Email and two mobile
        ''' numbers, so this record has no place for a second mobile number.
        ''' </summary>
        Private emailIDField As String
        
        Private mobileNoField As String
        
        Private companyNameField As String
        
        ''' <summary>
        ''' Only one prefix and contact person pair exists in this record, stored as two unlinked
        ''' strings.
        ''' </summary>
        Private prefixCPField As String
        
        Private contactPersonField As String
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private address3Field As String
        
        Private pinField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' State exists only in this class; ProfileInfo has no field for it.
        ''' </summary>
        Private stateField As String
        
        ''' <summary>
        ''' This value is named STDCode here but STDNo in ProfileInfo, so the two classes produce
        ''' different element names for their STD values.
        ''' </summary>
        Private sTDCodeField As String
        
        Private phoneNoField As String
        
        Private professionField As String
        
        ''' <summary>
        ''' Remark, Website and OrgType are free text; this class enforces no allowed values or
        ''' format for any of them.
        ''' </summary>
        Private remarkField As String
        
        Private gSTINField As String
        
        Private websiteField As String
        
        Private orgTypeField As String
        
        ''' <summary>
        ''' Setters assign without checks and getters return the stored reference unchanged. An
        ''' empty string is serialized as an empty element, while Nothing is left out of the output.
        ''' </summary>
        Public Property EmailID() As String
            Get
                Return Me.emailIDField
            End Get
            Set
                Me.emailIDField = value
            End Set
        End Property
        
        Public Property MobileNo() As String
            Get
                Return Me.mobileNoField
            End Get
            Set
                Me.mobileNoField = value
            End Set
        End Property
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property PrefixCP() As String
            Get
                Return Me.prefixCPField
            End Get
            Set
                Me.prefixCPField = value
            End Set
        End Property
        
        Public Property ContactPerson() As String
            Get
                Return Me.contactPersonField
            End Get
            Set
                Me.contactPersonField = value
            End Set
        End Property
        
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property
        
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property STDCode() As String
            Get
                Return Me.sTDCodeField
            End Get
            Set
                Me.sTDCodeField = value
            End Set
        End Property
        
        Public Property PhoneNo() As String
            Get
                Return Me.phoneNoField
            End Get
            Set
                Me.phoneNoField = value
            End Set
        End Property
        
        Public Property Profession() As String
            Get
                Return Me.professionField
            End Get
            Set
                Me.professionField = value
            End Set
        End Property
        
        Public Property Remark() As String
            Get
                Return Me.remarkField
            End Get
            Set
                Me.remarkField = value
            End Set
        End Property
        
        Public Property GSTIN() As String
            Get
                Return Me.gSTINField
            End Get
            Set
                Me.gSTINField = value
            End Set
        End Property
        
        Public Property Website() As String
            Get
                Return Me.websiteField
            End Get
            Set
                Me.websiteField = value
            End Set
        End Property
        
        Public Property OrgType() As String
            Get
                Return Me.orgTypeField
            End Get
            Set
                Me.orgTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous license-file call. The base class holds the error,
    ''' the cancelled flag and the user state, and this class adds the raw results array, whose
    ''' first item is the returned XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CallGetLicenseFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference that was passed in, not a copy, so any later change to that
        ''' array is visible through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The results array is the only input beyond
        ''' what AsyncCompletedEventArgs itself stores.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The exception and the cancelled flag must reach the base class here, because
            ' RaiseExceptionIfNecessary in Result reads them from there.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is read-only and is evaluated on every access, so each read repeats both the
        ''' failure check and the cast.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws before any result is touched: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                ' Only a call that completed without either reaches the next line.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the single return value. An XmlNode is returned as is, Nothing is
                ' returned as Nothing, and any other object type raises InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as the license-file args but is a distinct type, so only handlers
    ''' declared for the GSTIN update completion receive it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateGSTINCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState all come from the base class after this call; this
            ' class does not store them again.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The caller gets the GSTIN update reply as untyped XML and has to read any status out of
        ''' the node itself.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' With a results array of one node, this returns that node. An empty array makes
                ' the index 0 access raise IndexOutOfRangeException, and a results array of
                ' Nothing raises NullReferenceException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of a product activation. Handlers that check Error and Cancelled first can
    ''' avoid the exception that Result raises for a failed or cancelled activation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the reference is kept; no check on the array's length or contents happens at
            ' construction, so any problem appears only when Result is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Because the check comes before the array access, a failed call reports its
                ' recorded Error rather than whatever indexing or casting the results array would
                ' produce.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns the TPCRN info reply as an untyped XmlNode, so callers navigate the XML themselves
    ''' instead of getting typed fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTPCRNInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' On a cancelled call this throws InvalidOperationException even if the results
                ' array happens to hold a node.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of a profile update, exposed only as raw XML like the other results in
    ''' this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' For a successful call whose results hold one XmlElement, this returns that
                ' element typed as XmlNode; the caller can cast it to XmlElement to use element
                ' members.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of TRCRN generation. Any generated value arrives inside the returned
    ''' XmlNode, not as a separate typed property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerateTRCRNCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' No caching takes place, so reading Result twice casts element 0 twice and
                ' returns the same node each time.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of a free-user registration. Its Result follows the same rethrow-then-cast
    ''' rule as the other completion args here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterFreeUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A failed registration surfaces here as a TargetInvocationException whose
                ' InnerException is the original error, so handlers that catch it should inspect
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers a registered user's profile as XML, not as a ProfileInfo or
    ''' FreeLicenseRegisteredUser object; turning it into one of those is left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRegisteredUserProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Result is Nothing when element 0 is Nothing, so callers should check for Nothing
                ' before navigating the node.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Identical in shape to UpdateRegisteredUserProfileCompletedEventArgs below but a separate
    ''' type, so the request variant and the plain update each keep their own handler type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateRegisteredUserProfileRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' The base-class check uses the exception and flag passed to the constructor, so
                ' an instance built with cancelled True always throws here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of the plain registered-profile update, delivered as XML through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateRegisteredUserProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The same cast rule applies as everywhere else in this namespace: any element 0
                ' that is not an XmlNode raises InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These delegates share names with those in the GalreRenLicense namespace but are separate
    ''' types, and their EventArgs types differ too. Code must use the ones from the namespace of
    ''' the proxy it calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub ActivateProductCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateProductCompletedEventArgs)
    
    ''' <summary>
    ''' Takes this namespace's CallGetLicenseFileCompletedEventArgs, whose Result yields the
    ''' returned XmlNode once the failure check has passed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub CallGetLicenseFileCompletedEventHandler(ByVal sender As Object, ByVal e As CallGetLicenseFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub GenerateTRCRNCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateTRCRNCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub GetRegisteredUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetRegisteredUserProfileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub GetTPCRNInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetTPCRNInfoCompletedEventArgs)
    
    ''' <summary>
    ''' The registration handler's event args expose only the raw XML reply, not a
    ''' FreeLicenseRegisteredUser.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub RegisterFreeUserCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterFreeUserCompletedEventArgs)
    
    ''' <summary>
    ''' This handler receives UpdateGSTINCompletedEventArgs from this namespace, which is where a
    ''' GSTIN update's XML reply and any error are read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub UpdateGSTINCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateGSTINCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub UpdateProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProfileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub UpdateRegisteredUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRegisteredUserProfileCompletedEventArgs)
    
    ''' <summary>
    ''' Pairs with the Request args type, not with UpdateRegisteredUserProfileCompletedEventArgs, so
    ''' the two profile-update completions cannot share one handler signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")> _
    Public Delegate Sub UpdateRegisteredUserProfileRequestCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRegisteredUserProfileRequestCompletedEventArgs)
    
End Namespace

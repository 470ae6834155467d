' Defines the XML-serializable data shapes and the asynchronous-completion plumbing for a web
' service client in the IWeb namespace. The three data classes (UserMembership,
' ProfilePropertyDefinition and UserProfile) and the UserVisibilityMode enum are plain
' field-backed containers; XmlSerializer reads and writes their public properties against the
' service's XML namespace. UserProfile nests an array of ProfilePropertyDefinition, and each of
' those carries a UserVisibilityMode. Each CompletedEventArgs class receives the object array that
' a finished asynchronous call produced, along with any exception, the cancellation flag and the
' caller's state, and exposes the first array element through a typed Result property. Each
' delegate pairs one of those argument classes with a handler signature so that a completion event
' can be raised with typed data.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IWeb
    
    ''' <summary>
    ''' Carries one account's membership state: approval and lockout flags, activity and password
    ''' timestamps, the password with its recovery question and answer, email and username. The
    ''' class declares no constructor, so the implicit public parameterless one is used, and
    ''' XmlSerializer needs that constructor to rebuild instances. The Serializable attribute lets
    ''' runtime serializers copy the private fields as well, so renaming a field affects that form.
    ''' Renaming a property changes the XML element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://IWeb")>  _
    Public Class UserMembership
        
        ''' <summary>
        ''' Value-type fields start at False or Date.MinValue. An instance that is never filled in
        ''' therefore still serializes these members with their defaults rather than leaving them
        ''' out.
        ''' </summary>
        Private approvedField As Boolean
        
        ''' <summary>
        ''' Dates are stored exactly as assigned, with no time zone conversion or range check here,
        ''' and a timestamp that was never set reads back as Date.MinValue.
        ''' </summary>
        Private createdDateField As Date
        
        Private isOnLineField As Boolean
        
        Private lastActivityDateField As Date
        
        Private lastLockoutDateField As Date
        
        Private lastLoginDateField As Date
        
        Private lastPasswordChangeDateField As Date
        
        Private lockedOutField As Boolean
        
        ''' <summary>
        ''' ObjectHydrated is a plain flag with no behaviour attached in this class, and nothing
        ''' here sets it on its own.
        ''' </summary>
        Private objectHydratedField As Boolean
        
        ''' <summary>
        ''' String fields start as Nothing. XmlSerializer leaves a Nothing string out of the output,
        ''' and a missing element leaves the field Nothing on the receiving side.
        ''' </summary>
        Private passwordField As String
        
        Private passwordAnswerField As String
        
        Private passwordQuestionField As String
        
        ''' <summary>
        ''' UpdatePassword is only stored here. This class never consults it, so any effect comes
        ''' from whatever code reads the flag.
        ''' </summary>
        Private updatePasswordField As Boolean
        
        Private emailField As String
        
        Private usernameField As String
        
        '''<remarks/>
        Public Property Approved() As Boolean
            Get
                ' Every property in these classes passes straight through to its backing field,
                ' with no validation, trimming or change notification, so any value, including
                ' Nothing, is accepted as given.
                Return Me.approvedField
            End Get
            Set
                Me.approvedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsOnLine() As Boolean
            Get
                Return Me.isOnLineField
            End Get
            Set
                Me.isOnLineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastActivityDate() As Date
            Get
                Return Me.lastActivityDateField
            End Get
            Set
                Me.lastActivityDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastLockoutDate() As Date
            Get
                Return Me.lastLockoutDateField
            End Get
            Set
                Me.lastLockoutDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastLoginDate() As Date
            Get
                Return Me.lastLoginDateField
            End Get
            Set
                Me.lastLoginDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastPasswordChangeDate() As Date
            Get
                Return Me.lastPasswordChangeDateField
            End Get
            Set
                Me.lastPasswordChangeDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LockedOut() As Boolean
            Get
                Return Me.lockedOutField
            End Get
            Set
                Me.lockedOutField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ObjectHydrated() As Boolean
            Get
                Return Me.objectHydratedField
            End Get
            Set
                Me.objectHydratedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                ' The setter keeps whatever string the caller assigns, and no transformation
                ' happens on the way in or out.
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PasswordAnswer() As String
            Get
                Return Me.passwordAnswerField
            End Get
            Set
                Me.passwordAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PasswordQuestion() As String
            Get
                Return Me.passwordQuestionField
            End Get
            Set
                Me.passwordQuestionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UpdatePassword() As Boolean
            Get
                Return Me.updatePasswordField
            End Get
            Set
                Me.updatePasswordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one profile property: its own id, the owning portal and module ids, name,
    ''' category, data type code, length, default and current value, validation pattern, display
    ''' order and visibility. All numeric members are plain Integers stored without range checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://IWeb")>  _
    Public Class ProfilePropertyDefinition
        
        ''' <summary>
        ''' DataType is an integer code rather than a .NET type, and this class attaches no meaning
        ''' to the number.
        ''' </summary>
        Private dataTypeField As Integer
        
        Private defaultValueField As String
        
        Private lengthField As Integer
        
        Private moduleDefIdField As Integer
        
        ''' <summary>
        ''' PortalId and ModuleDefId are plain ids, and setting them performs no lookup or existence
        ''' check.
        ''' </summary>
        Private portalIdField As Integer
        
        Private propertyCategoryField As String
        
        Private propertyDefinitionIdField As Integer
        
        Private propertyNameField As String
        
        Private propertyValueField As String
        
        ''' <summary>
        ''' Required and Visible are stored flags only. Nothing in this class enforces a required
        ''' value or hides the property.
        ''' </summary>
        Private requiredField As Boolean
        
        ''' <summary>
        ''' ValidationExpression is kept as text. It is neither compiled nor applied to
        ''' PropertyValue here.
        ''' </summary>
        Private validationExpressionField As String
        
        Private viewOrderField As Integer
        
        Private visibleField As Boolean
        
        ''' <summary>
        ''' An unassigned Visibility holds AllUsers, the enum member whose value is 0. When
        ''' serialized, it is written as the member name, for example MembersOnly rather than 1.
        ''' </summary>
        Private visibilityField As UserVisibilityMode
        
        '''<remarks/>
        Public Property DataType() As Integer
            Get
                Return Me.dataTypeField
            End Get
            Set
                Me.dataTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DefaultValue() As String
            Get
                Return Me.defaultValueField
            End Get
            Set
                Me.defaultValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Length() As Integer
            Get
                Return Me.lengthField
            End Get
            Set
                Me.lengthField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModuleDefId() As Integer
            Get
                Return Me.moduleDefIdField
            End Get
            Set
                Me.moduleDefIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PortalId() As Integer
            Get
                Return Me.portalIdField
            End Get
            Set
                Me.portalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyCategory() As String
            Get
                Return Me.propertyCategoryField
            End Get
            Set
                Me.propertyCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyDefinitionId() As Integer
            Get
                Return Me.propertyDefinitionIdField
            End Get
            Set
                Me.propertyDefinitionIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyValue() As String
            Get
                Return Me.propertyValueField
            End Get
            Set
                Me.propertyValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Required() As Boolean
            Get
                Return Me.requiredField
            End Get
            Set
                Me.requiredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidationExpression() As String
            Get
                Return Me.validationExpressionField
            End Get
            Set
                Me.validationExpressionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewOrder() As Integer
            Get
                Return Me.viewOrderField
            End Get
            Set
                Me.viewOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Visible() As Boolean
            Get
                Return Me.visibleField
            End Get
            Set
                Me.visibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Visibility() As UserVisibilityMode
            Get
                Return Me.visibilityField
            End Get
            Set
                Me.visibilityField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a user's contact and locale details together with an open-ended list of extra profile
    ''' properties. TimeZone is the only numeric member, and ObjectHydrated is the only flag; every
    ''' other member is a string that passes through unchanged, blank or Nothing alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://IWeb")>  _
    Public Class UserProfile
        
        Private cellField As String
        
        Private cityField As String
        
        Private countryField As String
        
        Private faxField As String
        
        Private firstNameField As String
        
        Private imField As String
        
        Private lastNameField As String
        
        Private objectHydratedField As Boolean
        
        Private postalCodeField As String
        
        Private preferredLocaleField As String
        
        ''' <summary>
        ''' The array is kept by reference, so the getter returns the very array the setter
        ''' received. Changing an element after assignment therefore changes what this profile later
        ''' returns or serializes. The field starts as Nothing, and in that case XmlSerializer
        ''' writes no element for it.
        ''' </summary>
        Private profilePropertiesField() As ProfilePropertyDefinition
        
        Private regionField As String
        
        Private streetField As String
        
        Private telephoneField As String
        
        Private unitField As String
        
        ''' <summary>
        ''' TimeZone is an Integer with no unit stated in this class. It defaults to 0 when unset,
        ''' and that 0 is serialized like any other value.
        ''' </summary>
        Private timeZoneField As Integer
        
        Private websiteField As String
        
        '''<remarks/>
        Public Property Cell() As String
            Get
                Return Me.cellField
            End Get
            Set
                Me.cellField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IM() As String
            Get
                Return Me.imField
            End Get
            Set
                Me.imField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ObjectHydrated() As Boolean
            Get
                Return Me.objectHydratedField
            End Get
            Set
                Me.objectHydratedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferredLocale() As String
            Get
                Return Me.preferredLocaleField
            End Get
            Set
                Me.preferredLocaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProfileProperties() As ProfilePropertyDefinition()
            Get
                Return Me.profilePropertiesField
            End Get
            Set
                ' Assigning Nothing clears the list, so code that reads ProfileProperties must
                ' check for Nothing before iterating.
                Me.profilePropertiesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Region() As String
            Get
                Return Me.regionField
            End Get
            Set
                Me.regionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telephone() As String
            Get
                Return Me.telephoneField
            End Get
            Set
                Me.telephoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Unit() As String
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimeZone() As Integer
            Get
                Return Me.timeZoneField
            End Get
            Set
                Me.timeZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Website() As String
            Get
                Return Me.websiteField
            End Get
            Set
                Me.websiteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous call whose answer is a string. The base
    ''' AsyncCompletedEventArgs stores the error, the cancellation flag and the caller's state
    ''' object; this subclass adds only the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUserNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values as untyped objects. Index 0 is the value that Result
        ''' exposes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to the same assembly, so outside callers can read these
        ''' arguments but cannot create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored as received rather than copied. Later changes to that
            ' array by its creator would therefore show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws before results is touched if the call failed or
                ' was cancelled. A recorded error surfaces wrapped in a TargetInvocationException,
                ' and a cancellation raises InvalidOperationException. Handlers should check Error
                ' and Cancelled first, and a failed call with a Nothing array never reaches the
                ' indexing below.
                Me.RaiseExceptionIfNecessary
                ' CType to String keeps Nothing as Nothing, so a missing return value reads back
                ' as Nothing. A non-string element would throw an InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same pattern as the other completion argument classes, but the first result is
    ''' an array of UserInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserInfo()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting an array reference yields the same array object, so a caller that
                ' modifies the returned array modifies the stored result. A Nothing element stays
                ' Nothing.
                Return CType(Me.results(0),UserInfo())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the delete call, whose single result is a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteAUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType of Nothing to Boolean yields False, so a missing result
                ' reads as False instead of throwing. An element that is present must be
                ' convertible to Boolean, or the cast throws.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the create call. Result follows the same Boolean rules as the
    ''' delete arguments, so a missing value also reads as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateAUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the update call, exposing a Boolean Result under the same error,
    ''' cancellation and Nothing rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the portals query. The result is a single string, and any structure
    ''' inside it is left to the reader to interpret.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PortalsOnServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the version query, exposing the string result with the same error
    ''' and cancellation checks as the other classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the encrypt call. The string comes back exactly as the results
    ''' array holds it, with no decoding or reshaping here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EncryptDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unencrypt call. Like the encrypt arguments, it applies no
    ''' transformation to the returned string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnEncryptDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate fixes the handler signature for one completion event: the sender plus that
    ''' call's own argument class. A handler can therefore read a typed Result without casting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub CreateAUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateAUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DeleteAUserCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAUserCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub EncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetAllUsersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUsersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserNameCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub PortalsOnServerCompletedEventHandler(ByVal sender As Object, ByVal e As PortalsOnServerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub UnEncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As UnEncryptDataCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers for this and every other completion event should read e.Error and e.Cancelled
    ''' before e.Result, because reading Result on a failed or cancelled call throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub UpdateAUserCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAUserCompletedEventArgs)
    
    ''' <summary>
    ''' Visibility levels used by ProfilePropertyDefinition.Visibility. XmlSerializer writes these
    ''' values by member name, so renaming a member changes the XML and breaks any reader expecting
    ''' the old name. The explicit values 0 to 2 matter only when a value is converted to or from an
    ''' Integer, and 0 (AllUsers) is what an unassigned field holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://IWeb")>  _
    Public Enum UserVisibilityMode
        
        '''<remarks/>
        AllUsers = 0
        
        '''<remarks/>
        MembersOnly = 1
        
        '''<remarks/>
        AdminOnly = 2
    End Enum
End Namespace

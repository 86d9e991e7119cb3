' Defines the data shapes and completion plumbing for asynchronous calls to an XML web service
' through System.Web.Services. The two XML-serializable classes, clRegister and clUpdate, carry
' values exchanged with the service, and XmlSerializer fills them through their public properties.
' Each CompletedEventArgs class wraps the object array an asynchronous call produces. Its Result
' property first rethrows any recorded error or cancellation, then casts the first array element
' to the reply type. The delegates give the handler signature for each call's completion event, so
' a caller subscribes a handler and reads e.Result inside it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ObberenWeb
    
    ''' <summary>
    ''' Plain property bag that XmlSerializer maps to an XML type in the namespace given by
    ''' XmlTypeAttribute. The serializer needs the implicit public parameterless constructor and a
    ''' public getter and setter on each property, so removing a setter would stop that value from
    ''' being read from XML. DebuggerStepThrough makes the debugger skip these accessors when
    ''' stepping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/")>  _
    Public Class clRegister
        
        ''' <summary>
        ''' Boolean defaults to False, so if the XML carries no Success element the object reads as
        ''' not successful.
        ''' </summary>
        Private successField As Boolean
        
        ''' <summary>
        ''' The String fields start as Nothing and stay Nothing when their element is absent, so
        ''' callers should test for Nothing before using them.
        ''' </summary>
        Private companyNameField As String
        
        Private passwordField As String
        
        Private errorMessageField As String
        
        Private activationCodeField As String
        
        ''' <summary>
        ''' Each property passes straight through to its backing field with no validation or
        ''' trimming, so whatever text or value arrives is stored as is.
        ''' </summary>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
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
        
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property ActivationCode() As String
            Get
                Return Me.activationCodeField
            End Get
            Set
                Me.activationCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Second XML-mapped property bag, with the same serializer requirements as clRegister. It
    ''' groups version numbers, a publish date, two flags, a location string, notes and a byte
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/")>  _
    Public Class clUpdate
        
        ''' <summary>
        ''' Like Success in clRegister, this defaults to False when the element is missing.
        ''' </summary>
        Private updateAvailableField As Boolean
        
        ''' <summary>
        ''' The Integer fields default to 0, so an absent Major, Minor, Build or DBVersion element
        ''' cannot be told apart from an explicit zero.
        ''' </summary>
        Private majorField As Integer
        
        Private minorField As Integer
        
        Private buildField As Integer
        
        Private dBVersionField As Integer
        
        ''' <summary>
        ''' BuildString is stored separately from Major, Minor and Build. Nothing here derives one
        ''' from the others or checks that they agree.
        ''' </summary>
        Private buildStringField As String
        
        ''' <summary>
        ''' Date is a value type, so a missing element leaves Date.MinValue rather than Nothing.
        ''' XmlSerializer reads and writes it in XML dateTime form.
        ''' </summary>
        Private datePublishedField As Date
        
        Private canAutoUpdateField As Boolean
        
        Private fileLocationField As String
        
        Private notesField As String
        
        ''' <summary>
        ''' Raw bytes that the serializer moves as base64 text because of the attribute on
        ''' VersionHistory. Nothing in this class interprets their content.
        ''' </summary>
        Private versionHistoryField() As Byte
        
        Public Property UpdateAvailable() As Boolean
            Get
                Return Me.updateAvailableField
            End Get
            Set
                Me.updateAvailableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Major, Minor and Build are independent settable integers, so any ordering or comparison
        ''' between versions is left to the caller.
        ''' </summary>
        Public Property Major() As Integer
            Get
                Return Me.majorField
            End Get
            Set
                Me.majorField = value
            End Set
        End Property
        
        Public Property Minor() As Integer
            Get
                Return Me.minorField
            End Get
            Set
                Me.minorField = value
            End Set
        End Property
        
        Public Property Build() As Integer
            Get
                Return Me.buildField
            End Get
            Set
                Me.buildField = value
            End Set
        End Property
        
        Public Property DBVersion() As Integer
            Get
                Return Me.dBVersionField
            End Get
            Set
                Me.dBVersionField = value
            End Set
        End Property
        
        Public Property BuildString() As String
            Get
                Return Me.buildStringField
            End Get
            Set
                Me.buildStringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored Date unchanged, with no time zone adjustment made here.
        ''' </summary>
        Public Property DatePublished() As Date
            Get
                Return Me.datePublishedField
            End Get
            Set
                Me.datePublishedField = value
            End Set
        End Property
        
        Public Property CanAutoUpdate() As Boolean
            Get
                Return Me.canAutoUpdateField
            End Get
            Set
                Me.canAutoUpdateField = value
            End Set
        End Property
        
        Public Property FileLocation() As String
            Get
                Return Me.fileLocationField
            End Get
            Set
                Me.fileLocationField = value
            End Set
        End Property
        
        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary tells XmlSerializer to encode the whole array as base64 text
        ''' inside one element. For example, the three bytes 1, 2, 3 become AQID. An empty array
        ''' gives an empty element, while Nothing leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property VersionHistory() As Byte()
            Get
                Return Me.versionHistoryField
            End Get
            Set
                Me.versionHistoryField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for one asynchronous call whose reply is a String. The class keeps the
    ''' raw result array and defers the cast until Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComputeHashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference handed to the constructor, not a copy. Index 0 is the only
        ''' element ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The base class stores the
        ''' exception, the cancelled flag and the caller's user state token, which stays readable
        ''' through UserState even when the call failed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, otherwise an InvalidOperationException when Cancelled is True.
                ' Reading Result after a failure therefore throws instead of returning a value, so
                ' handlers should check e.Error and e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType converts the element at run time, and a Nothing
                ' element yields Nothing. An empty results array raises IndexOutOfRangeException
                ' here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReturnIndividualInstallKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as ComputeHashCompletedEventArgs: the base class keeps the error,
        ''' cancel flag and user state, and this class keeps the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same guard-then-cast as the other Result properties: a recorded error or
                ' cancellation throws here, otherwise element 0 is returned as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the clRegister instance held in the array itself, so changes made through it are
        ''' seen by any other holder of the same reference.
        ''' </summary>
        Public ReadOnly Property Result() As clRegister
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This class and the ActivateOnly, ActivateOnlyManual, ReActivation, DeActivation and
    ''' ChangeActPassword argument classes after it repeat the RegisterCompletedEventArgs shape with
    ''' clRegister as the result type. A handler for any of them reads Success, ErrorMessage and the
    ''' other fields the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterManualCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                Me.RaiseExceptionIfNecessary
                ' A reply element of a type other than clRegister makes this cast throw
                ' InvalidCastException.
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateOnlyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                ' The guard runs on every read of Result, so reading it twice after a failure
                ' throws twice rather than caching anything.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateOnlyManualCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReActivationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast without a Nothing check, so a handler may receive Nothing and
                ' must test it before reading Success.
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeActivationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangeActPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clRegister
            Get
                ' Same guarded cast to clRegister as the other registration-style argument classes
                ' above.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clRegister)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FindDealersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A DataSet result. A Nothing element passes through the cast as Nothing, so check for
        ''' Nothing before reading Tables.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FindAccountantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same DataSet pattern as FindDealersCompletedEventArgs: the getter throws on error or
        ''' cancellation before the cast.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdatesCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as clUpdate, so a handler gets UpdateAvailable, the version numbers and
        ''' FileLocation from one object. A recorded error throws here before any of those fields
        ''' can be read.
        ''' </summary>
        Public ReadOnly Property Result() As clUpdate
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clUpdate)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the ActivateOnly completion. sender is the object raising the event,
    ''' and e carries Result, Error, Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ActivateOnlyCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateOnlyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ActivateOnlyManualCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateOnlyManualCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ChangeActPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeActPasswordCompletedEventArgs)
    
    ''' <summary>
    ''' ComputeHash handlers receive the String reply through e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ComputeHashCompletedEventHandler(ByVal sender As Object, ByVal e As ComputeHashCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DeActivationCompletedEventHandler(ByVal sender As Object, ByVal e As DeActivationCompletedEventArgs)
    
    ''' <summary>
    ''' ErrorReport2 and ErrorReport handlers receive the base AsyncCompletedEventArgs, which has no
    ''' Result property. Only Error, Cancelled and UserState tell such a handler how the call ended.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ErrorReport2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ErrorReportCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub FindAccountantsCompletedEventHandler(ByVal sender As Object, ByVal e As FindAccountantsCompletedEventArgs)
    
    ''' <summary>
    ''' FindDealers handlers get a DataSet through e.Result, guarded like every typed argument class
    ''' here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub FindDealersCompletedEventHandler(ByVal sender As Object, ByVal e As FindDealersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ReActivationCompletedEventHandler(ByVal sender As Object, ByVal e As ReActivationCompletedEventArgs)
    
    ''' <summary>
    ''' Register handlers receive RegisterCompletedEventArgs, whose Result is a clRegister.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub RegisterCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub RegisterManualCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterManualCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub ReturnIndividualInstallKeyCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnIndividualInstallKeyCompletedEventArgs)
    
    ''' <summary>
    ''' UpdatesCheck handlers get a clUpdate through e.Result. As with every typed argument class
    ''' here, reading it after a failed or cancelled call throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub UpdatesCheckCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatesCheckCompletedEventArgs)
    
End Namespace

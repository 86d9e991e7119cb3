Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' A Command that names a key field of a screen. It adds no members; the type alone, written
    ''' as xsi:type="Key", tells the service what the command is. Command lists it with XmlInclude.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Key
        Inherits Command
    End Class
    
    ''' <summary>
    ''' The reply to a dialog the screen raises. Value, inherited from Command, carries the answer
    ''' text; nothing else is added.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Answer
        Inherits Command
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class DeleteRow
        Inherits Command
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class NewRow
        Inherits Command
    End Class
    
    ''' <summary>
    ''' Selects a row by its position. The row number travels in the inherited Value string, so
    ''' it is not checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class RowNumber
        Inherits Command
    End Class
    
    ''' <summary>
    ''' Derives from Field, not straight from Command, because both Field and Command list it with
    ''' XmlInclude, the same way as Value. It adds no members of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Attachment
        Inherits Field
    End Class
    
    ''' <summary>
    ''' Type of Command.Descriptor. It is not a Command and declares no members, so any child
    ''' elements the service sends inside Descriptor are skipped when a response is read, and a
    ''' descriptor sent back is written as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class ElementDescriptor
    End Class
    
    ''' <summary>
    ''' The member name is the text written into the Condition element, so it must stay spelled
    ''' as the service expects. Equals is also the zero value, so a Filter whose Condition is never
    ''' set compares for equality.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Enum FilterCondition
        
        '''<remarks/>
        Equals
    End Enum
    
    ''' <summary>
    ''' Filter.Operator has no DefaultValue, so it is written with every filter. And is the zero
    ''' value and is what an unset Operator sends. The brackets only escape the VB keyword; the
    ''' XML text is And.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Enum FilterOperator
        
        '''<remarks/>
        [And]
    End Enum
    
    ''' <summary>
    ''' Read from ProcessResult.Status. A status text in a response that matches no member here
    ''' makes reading the response throw InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Enum ProcessStatus
        
        '''<remarks/>
        NotExists
    End Enum
    
    ''' <summary>
    ''' Read from LoginResult.Code. As with ProcessStatus, a code text that matches no member
    ''' makes reading the Login response throw InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Enum ErrorCode
        
        '''<remarks/>
        OK
    End Enum
    
    ''' <summary>
    ''' Sent by SetSchemaMode as the member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Enum SchemaMode
        
        '''<remarks/>
        Basic
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GetScenarioCompletedEventHandler(ByVal sender As Object, ByVal e As GetScenarioCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub LoginCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub LogoutCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SetBusinessDateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SetLocaleNameCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SetSchemaModeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AR303000GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As AR303000GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000ImportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303000ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000ExportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303000ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303000SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As AR303000SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AR303010GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As AR303010GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303010GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Receives the values the call completed with. Only element 0 is ever read, and it is
        ''' expected to hold the AR303010Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates it, passing the call's results together
        ''' with its error, cancel flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores exception, cancelled and userState as Error, Cancelled and
            ' UserState. A handler can read these without triggering the exception that Result
            ' throws.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference; the array is not copied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303010Content
            Get
                ' If Error is set, this throws a TargetInvocationException wrapping it; if
                ' Cancelled, it throws InvalidOperationException. A failed or cancelled call
                ' therefore never reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast, not converted. Nothing comes back as Nothing, an element of
                ' another type throws InvalidCastException, and an empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),AR303010Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010ImportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303010ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303010ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR303010ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Handlers only receive instances, since the constructor cannot be reached from outside
        ''' this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given, so the array is shared with whoever created it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303010ImportResult()
            Get
                ' The check runs on every read of Result, not once, so reading it twice after a
                ' failed call throws twice.
                Me.RaiseExceptionIfNecessary
                ' Returns the same array reference each time, so changing an element through one
                ' read shows in the next.
                Return CType(Me.results(0),AR303010ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010ExportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303010ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303010ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the export as a jagged String array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception and cancelled decide whether Result throws; results alone decides what it
        ''' returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires MyBase.New to be the first statement of the constructor, so the base
            ' state is set before results is stored.
            MyBase.New(exception, cancelled, userState)
            ' Nothing is accepted here. On a successful call, Result then throws
            ' NullReferenceException when it indexes the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' A handler that checks e.Error and e.Cancelled first can read Result without a
                ' try block.
                Me.RaiseExceptionIfNecessary
                ' Jagged, so inner arrays may differ in length or be Nothing. If element 0 holds
                ' {{"A","1"},{"B"}}, Result.Length is 2, Result(0).Length is 2 and
                ' Result(1).Length is 1.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303010SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As AR303010SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303010SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds an array of AR303010Content, unlike the GetSchema arguments, which hold
        ''' a single AR303010Content.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever was passed when the call started. The base hands it back unchanged
        ''' as UserState, so handlers can tell concurrent calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303010Content()
            Get
                ' Throws before touching results, so nothing is cast when the call failed.
                Me.RaiseExceptionIfNecessary
                ' A zero-length array is returned as it is; only a missing element 0 throws.
                Return CType(Me.results(0),AR303010Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AR303020GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303020GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the ProcessResult that GetProcessStatus returned for this screen.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the same four arguments, in the same order, as every completion class in this
        ''' namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' With Cancelled True and Error also set, the error wins:
                ' TargetInvocationException is thrown, not InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' An element of another type throws InvalidCastException here rather than yielding
                ' Nothing.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As AR303020GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303020GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR303020Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Inside this constructor the parameter named results shadows the field of the same name.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Me selects the field. Without it, the parameter would be assigned to itself and the
            ' field would stay Nothing.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303020Content
            Get
                ' Error and Cancelled are fixed when the instance is built, so every read of
                ' Result gives the same outcome.
                Me.RaiseExceptionIfNecessary
                ' Returns a single AR303020Content rather than an array; Nothing in element 0
                ' comes back as Nothing.
                Return CType(Me.results(0),AR303020Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020ImportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303020ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303020ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR303020ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A Nothing exception with cancelled False marks a successful call, and only then does
        ''' Result return anything.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303020ImportResult()
            Get
                ' Nothing is cached, so the first read after a failed call throws and so does
                ' every later read.
                Me.RaiseExceptionIfNecessary
                ' A results array with more than one element still yields only element 0.
                Return CType(Me.results(0),AR303020ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020ExportCompletedEventHandler(ByVal sender As Object, ByVal e As AR303020ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303020ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the exported values as String()().
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes no part in the call itself; it only carries the outcome to handlers of
        ''' AR303020ExportCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' Guards the indexing below, so a cancelled export reports
                ' InvalidOperationException instead of whatever results holds.
                Me.RaiseExceptionIfNecessary
                ' Result(r)(c) indexes inner array r, then position c. With {{"X"}} in element 0,
                ' Result(0)(0) is "X" and Result(0)(1) throws IndexOutOfRangeException.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR303020SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As AR303020SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303020SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR303020Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState are fixed here and are read-only afterwards, so a
            ' handler cannot change the outcome.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR303020Content()
            Get
                ' Reading e.Result in a handler without first checking e.Error turns a failed call
                ' into an exception inside the handler.
                Me.RaiseExceptionIfNecessary
                ' The array comes back as stored, and its elements are not checked for Nothing.
                Return CType(Me.results(0),AR303020Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AR401000GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR401000GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds this screen's ProcessResult, the type that every GetProcessStatus
        ''' completion class here returns.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Paired with AR401000GetProcessStatusCompletedEventHandler, whose second parameter is
        ''' this type, so handlers get a typed Result without a cast of their own.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' The class is marked DebuggerStepThrough, so stepping in the debugger passes over
                ' this getter.
                Me.RaiseExceptionIfNecessary
                ' results is Object(), so one field shape serves every result type, and the typed
                ' cast happens only here.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As AR401000GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR401000GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR401000Content that GetSchema returned, a single object rather than
        ''' an array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Clear, SetSchema and Logout handlers take plain AsyncCompletedEventArgs, which has no
        ''' Result. This class adds Result for a call that returns a value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR401000Content
            Get
                ' Instead of catching this exception, a handler can test e.Error Is Nothing
                ' AndAlso Not e.Cancelled, which reads the same state without throwing.
                Me.RaiseExceptionIfNecessary
                ' The cast never creates a value; Nothing in element 0 returns Nothing.
                Return CType(Me.results(0),AR401000Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000ImportCompletedEventHandler(ByVal sender As Object, ByVal e As AR401000ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR401000ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR401000ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception is kept as Error, and Nothing there means the call succeeded.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR401000ImportResult()
            Get
                ' The thrown TargetInvocationException carries the call's own exception as
                ' InnerException, which is where the cause must be read.
                Me.RaiseExceptionIfNecessary
                ' An array of another element type throws InvalidCastException; it is not
                ' converted element by element.
                Return CType(Me.results(0),AR401000ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000ExportCompletedEventHandler(ByVal sender As Object, ByVal e As AR401000ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR401000ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the String()() that Export returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' results is the only member this class adds to the base, and Result is its only reader.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' On success this returns without effect and the cast runs.
                Me.RaiseExceptionIfNecessary
                ' Each inner array is one String(). With {{"1","2","3"}} in element 0,
                ' Result(0).Length is 3 and Result(0)(2) is "3".
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR401000SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As AR401000SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR401000SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR401000Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled True makes Result throw InvalidOperationException even when results holds
        ''' data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR401000Content()
            Get
                ' The check runs before indexing, so a failed call whose results is Nothing still
                ' reports its own error rather than NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored array itself, so elements a handler sets remain for later
                ' reads of Result.
                Return CType(Me.results(0),AR401000Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AR402000GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR402000GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the ProcessResult for this screen.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Arguments come in a fixed order, results first and then exception, cancelled and
        ''' userState, shared by every completion class here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' Without this call, a failed operation would reach the cast with whatever results
                ' holds.
                Me.RaiseExceptionIfNecessary
                ' A ProcessResult comes back unchanged, and any other type throws
                ' InvalidCastException.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As AR402000GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR402000GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR402000Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly, while the Public class lets handlers
        ''' anywhere read the instance.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR402000Content
            Get
                ' Each read checks Error and Cancelled again. That state never changes, so the
                ' result of the check is the same on every read.
                Me.RaiseExceptionIfNecessary
                ' A single Content object, not an array as in the Submit result.
                Return CType(Me.results(0),AR402000Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000ImportCompletedEventHandler(ByVal sender As Object, ByVal e As AR402000ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR402000ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR402000ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState travels unchanged from the start of the call to UserState here, which ties the
        ''' completion to its request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR402000ImportResult()
            Get
                ' Cancelled with no Error throws InvalidOperationException; Error set throws
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' An empty AR402000ImportResult array is returned as it is; only a missing element
                ' 0 throws.
                Return CType(Me.results(0),AR402000ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000ExportCompletedEventHandler(ByVal sender As Object, ByVal e As AR402000ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR402000ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the String()() that Export returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base unchanged, and only results stays in
        ''' this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' Result returns only for a call that completed without an error or a cancel.
                Me.RaiseExceptionIfNecessary
                ' Inner arrays are taken as stored. With {{},{"Z"}}, Result(0).Length is 0 and
                ' Result(1)(0) is "Z".
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AR402000SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As AR402000SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR402000SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the AR402000Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A Nothing results array is accepted here. Result then throws NullReferenceException on a
        ''' successful call, when it indexes the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AR402000Content()
            Get
                ' Because the throw happens here and not in the constructor, handlers can still
                ' read Error, Cancelled and UserState.
                Me.RaiseExceptionIfNecessary
                ' Result(0) is the first Content in the returned array, which is not the same
                ' thing as element 0 of results.
                Return CType(Me.results(0),AR402000Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GI009999GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GI009999GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the ProcessResult that GetProcessStatus returned for GI009999.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Handlers of GI009999GetProcessStatusCompletedEventHandler receive this instance.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' Success is decided only from the stored exception and cancel flag; results plays
                ' no part.
                Me.RaiseExceptionIfNecessary
                ' Returns the object itself each time, so two reads give the same instance.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As GI009999GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GI009999GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the GI009999Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor neither checks nor copies its arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GI009999Content
            Get
                ' Runs before results is indexed, so a failure surfaces as
                ' TargetInvocationException with the original exception as InnerException.
                Me.RaiseExceptionIfNecessary
                ' With results = {content}, Result returns content itself.
                Return CType(Me.results(0),GI009999Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999ImportCompletedEventHandler(ByVal sender As Object, ByVal e As GI009999ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GI009999ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the GI009999ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A handler receives this only through GI009999ImportCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GI009999ImportResult()
            Get
                ' Reading Result without a try block is safe from this throw only after e.Error
                ' and e.Cancelled have been checked.
                Me.RaiseExceptionIfNecessary
                ' Any elements of results after the first are ignored.
                Return CType(Me.results(0),GI009999ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999ExportCompletedEventHandler(ByVal sender As Object, ByVal e As GI009999ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GI009999ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the String()() that Export returned for GI009999.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' An exception of Nothing together with cancelled False is the only combination for which
        ''' Result returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' The throw happens on read, so keeping the event arguments and reading Result
                ' later still raises the error at that point.
                Me.RaiseExceptionIfNecessary
                ' The outer length counts the inner arrays: {{"a"},{"b"},{"c"}} gives
                ' Result.Length 3, and each inner array has Length 1.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub GI009999SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As GI009999SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GI009999SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the GI009999Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base properties are read-only after this, so a handler cannot alter the outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GI009999Content()
            Get
                ' When both are set, Error takes precedence over Cancelled.
                Me.RaiseExceptionIfNecessary
                ' The returned array may contain Nothing elements, because the cast checks only
                ' the array's type.
                Return CType(Me.results(0),GI009999Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SO301000GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO301000GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the ProcessResult for the SO301000 screen.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Shaped like the GetProcessStatus classes of the other screens; only the paired handler
        ''' delegate differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' Success is judged from Error and Cancelled alone.
                Me.RaiseExceptionIfNecessary
                ' Hands back element 0, which is stored as Object, typed as ProcessResult.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As SO301000GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO301000GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO301000Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Handlers receive it through SO301000GetSchemaCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Me is needed because the parameter shares the field's name.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO301000Content
            Get
                ' Throws TargetInvocationException or InvalidOperationException before any cast
                ' takes place.
                Me.RaiseExceptionIfNecessary
                ' Returns one SO301000Content, not an array.
                Return CType(Me.results(0),SO301000Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000ImportCompletedEventHandler(ByVal sender As Object, ByVal e As SO301000ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO301000ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO301000ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is allowed for userState, and UserState then returns Nothing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO301000ImportResult()
            Get
                ' Raised on each read and never cached.
                Me.RaiseExceptionIfNecessary
                ' With results = {arr}, Result returns arr itself, with the same length and
                ' elements.
                Return CType(Me.results(0),SO301000ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000ExportCompletedEventHandler(ByVal sender As Object, ByVal e As SO301000ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO301000ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the String()() that Export returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Carries the outcome to handlers of SO301000ExportCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' Checked before indexing, so a cancelled export reports
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Result(i) is Nothing when that inner array was stored as Nothing, so guard it
                ' before reading Result(i).Length.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO301000SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As SO301000SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO301000SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO301000Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All four arguments are stored exactly as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO301000Content()
            Get
                ' A handler that reads Result after a failed call gets the call's error from here.
                Me.RaiseExceptionIfNecessary
                ' The cast does not convert arrays element by element: an Object() that holds
                ' Content objects still throws InvalidCastException.
                Return CType(Me.results(0),SO301000Content())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000ClearCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SO303000GetProcessStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO303000GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the ProcessResult for SO303000.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Handlers receive it through SO303000GetProcessStatusCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProcessResult
            Get
                ' No result is returned for a cancelled status request, even if results holds one.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 typed as ProcessResult.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000GetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As SO303000GetSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO303000GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO303000Content that GetSchema returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base stores Error, Cancelled and UserState, and this class stores only results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO303000Content
            Get
                ' Every Result in these classes starts with this check, so they all behave alike
                ' on failure.
                Me.RaiseExceptionIfNecessary
                ' A single SO303000Content; Nothing in element 0 comes back as Nothing.
                Return CType(Me.results(0),SO303000Content)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000SetSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000ImportCompletedEventHandler(ByVal sender As Object, ByVal e As SO303000ImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO303000ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO303000ImportResult array that Import returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor does not validate results, so problems surface only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO303000ImportResult()
            Get
                ' Runs first so that the cast below only ever sees the values of a successful
                ' call.
                Me.RaiseExceptionIfNecessary
                ' Elements beyond index 0 are never read.
                Return CType(Me.results(0),SO303000ImportResult())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000ExportCompletedEventHandler(ByVal sender As Object, ByVal e As SO303000ExportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO303000ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the String()() that Export returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()()
            Get
                ' Checks Error first and then Cancelled, on every read.
                Me.RaiseExceptionIfNecessary
                ' With {{"P","Q"}} in element 0, Result(0)(1) is "Q" and Result(1) throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub SO303000SubmitCompletedEventHandler(ByVal sender As Object, ByVal e As SO303000SubmitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SO303000SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the SO303000Content array that Submit returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' An exception of Nothing with cancelled False lets Result return the stored array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SO303000Content()
            Get
                ' Throws for a failed or cancelled submit instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same array instance, and Result.Length is the number of
                ' Content objects stored in it.
                Return CType(Me.results(0),SO303000Content())
            End Get
        End Property
    End Class
End Namespace

' Client proxy for the ScreenSoap SOAP binding, inheriting SoapHttpClientProtocol, so requests go
' to whatever address Url holds; the class attributes name the binding namespace and let
' XmlSerializer handle Filter arrays. The constructor takes the endpoint from application
' settings. The shadowed Url and UseDefaultCredentials properties share one flag that records
' whether the credential choice came from the caller or was switched on automatically for a local
' file-system URL. Per operation, the class declares a SendOrPostCallback field and a matching
' Completed event: session-level operations first, then seven per screen code.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ScreenSoap", [Namespace]:="http://www.acumatica.com/generic/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Filter()))>  _
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation; this delegate type is what a
        ''' SynchronizationContext posts back to the caller's thread. The first six cover
        ''' session-level calls rather than any one screen.
        ''' </summary>
        Private GetScenarioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetBusinessDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetLocaleNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetSchemaModeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' From here the fields repeat in blocks of seven per screen code (Clear, GetProcessStatus,
        ''' GetSchema, SetSchema, Import, Export, Submit), so adding a screen means adding all seven
        ''' with the same naming pattern.
        ''' </summary>
        Private AR303000ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303000SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303010SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR303020SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR401000SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AR402000SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GI009999SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO301000SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000ClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000GetProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000GetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000SetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000ImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000ExportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SO303000SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' URL. Any assignment through the shadowed UseDefaultCredentials setter makes it True, and
        ''' the Url setter then leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. At this point the flag is still False, so the
            ' setter's credential check runs against the base class's initial address.
            Me.Url = My.MySettings.Default.QuataRo_AcumaticaWebReference_Screen
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter marks the choice as explicit, which is why the next line
                ' must come after it to put the flag back to False.
                Me.UseDefaultCredentials = true
                ' Leaving the flag False marks these credentials as automatic, so a later move to
                ' a non-local URL can turn them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL, treating credentials as explicit means the Url
                ' setter will never change UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo the automatic
        ''' default-credential setting made for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the old URL is local, credentials were set automatically,
                ' and the new URL is not local. Example: construct with a local URL (credentials
                ' True, flag False), then assign a remote URL, and credentials become False. If
                ' the caller set UseDefaultCredentials = True in between, the flag is True and
                ' they stay True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through the
                    ' shadowed setter would mark it explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored whether or not credentials were reset, and only after the
                ' check, which has to see the old value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose the value, even when the
        ''' value is unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, no later Url change alters credentials, since the Url setter
                ' requires this flag to be False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event pairs with the same-named callback field above; its delegate type
        ''' fixes the event-args it carries.
        ''' </summary>
        Public Event GetScenarioCompleted As GetScenarioCompletedEventHandler
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event LogoutCompleted As LogoutCompletedEventHandler
        
        Public Event SetBusinessDateCompleted As SetBusinessDateCompletedEventHandler
        
        Public Event SetLocaleNameCompleted As SetLocaleNameCompletedEventHandler
        
        Public Event SetSchemaModeCompleted As SetSchemaModeCompletedEventHandler
        
        ''' <summary>
        ''' Screen-level events follow the same seven-operation order as the callback fields,
        ''' starting with AR303000.
        ''' </summary>
        Public Event AR303000ClearCompleted As AR303000ClearCompletedEventHandler
        
        Public Event AR303000GetProcessStatusCompleted As AR303000GetProcessStatusCompletedEventHandler
        
        Public Event AR303000GetSchemaCompleted As AR303000GetSchemaCompletedEventHandler
        
        Public Event AR303000SetSchemaCompleted As AR303000SetSchemaCompletedEventHandler
        
        Public Event AR303000ImportCompleted As AR303000ImportCompletedEventHandler
        
        Public Event AR303000ExportCompleted As AR303000ExportCompletedEventHandler
    End Class
    
End Namespace

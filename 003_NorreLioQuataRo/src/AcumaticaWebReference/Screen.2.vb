Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event AR303000SubmitCompleted As AR303000SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010ClearCompleted As AR303010ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010GetProcessStatusCompleted As AR303010GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010GetSchemaCompleted As AR303010GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010SetSchemaCompleted As AR303010SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010ImportCompleted As AR303010ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010ExportCompleted As AR303010ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303010SubmitCompleted As AR303010SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020ClearCompleted As AR303020ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020GetProcessStatusCompleted As AR303020GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020GetSchemaCompleted As AR303020GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020SetSchemaCompleted As AR303020SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020ImportCompleted As AR303020ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020ExportCompleted As AR303020ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR303020SubmitCompleted As AR303020SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000ClearCompleted As AR401000ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000GetProcessStatusCompleted As AR401000GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000GetSchemaCompleted As AR401000GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000SetSchemaCompleted As AR401000SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000ImportCompleted As AR401000ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000ExportCompleted As AR401000ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR401000SubmitCompleted As AR401000SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000ClearCompleted As AR402000ClearCompletedEventHandler
        
    End Class
    
End Namespace

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event AR402000GetProcessStatusCompleted As AR402000GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000GetSchemaCompleted As AR402000GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000SetSchemaCompleted As AR402000SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000ImportCompleted As AR402000ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000ExportCompleted As AR402000ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event AR402000SubmitCompleted As AR402000SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999ClearCompleted As GI009999ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999GetProcessStatusCompleted As GI009999GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999GetSchemaCompleted As GI009999GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999SetSchemaCompleted As GI009999SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999ImportCompleted As GI009999ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999ExportCompleted As GI009999ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event GI009999SubmitCompleted As GI009999SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000ClearCompleted As SO301000ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000GetProcessStatusCompleted As SO301000GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000GetSchemaCompleted As SO301000GetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000SetSchemaCompleted As SO301000SetSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000ImportCompleted As SO301000ImportCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000ExportCompleted As SO301000ExportCompletedEventHandler
        
        '''<remarks/>
        Public Event SO301000SubmitCompleted As SO301000SubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event SO303000ClearCompleted As SO303000ClearCompletedEventHandler
        
        '''<remarks/>
        Public Event SO303000GetProcessStatusCompleted As SO303000GetProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SO303000GetSchemaCompleted As SO303000GetSchemaCompletedEventHandler
        
    End Class
    
End Namespace

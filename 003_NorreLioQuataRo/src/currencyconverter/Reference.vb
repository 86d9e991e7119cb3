' Wraps a remote SOAP currency service in the Converter client class. Each of its synchronous
' methods sends one named operation through the base Invoke call and casts element 0 of the
' returned array to the declared type. Every operation also has two Async overloads. They start
' the call with InvokeAsync and a cached callback, which turns the base completion arguments into
' a typed event-args object and raises the matching Completed event. The shadowed Url and
' UseDefaultCredentials properties share one flag, so credentials switched on only for a local
' endpoint are dropped when the URL moves to a remote one. The event-args classes at the end keep
' the raw reply array and release a value only after checking for an error or a cancellation.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace currencyconverter
    
    ''' <summary>
    ''' Every synchronous method in this class blocks until the reply has been parsed. The base
    ''' protocol builds each request from the SOAP method attribute placed above that method, so the
    ''' operation name passed to Invoke must match the attribute's action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ConverterSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Converter
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for GetCurrencies. It stays Nothing until the first async
        ''' call creates it and is then reused for every later call. The seven callback fields below
        ''' follow the same pattern, one per remote operation.
        ''' </summary>
        Private GetCurrenciesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrencyRateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrencyRatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConversionRateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConversionAmountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCultureInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConvertDataTableColumnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLastUpdateDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose UseDefaultCredentials. While it is False, the Url
        ''' setter may switch default credentials off on its own. The constructor leaves it False
        ''' only when the configured endpoint is local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below while this flag still holds
            ' its default False, before the local check that follows decides it.
            Me.Url = Global.NorreLio.QuataRo.My.MySettings.Default.QuataRo_currencyconverter_Converter
            ' Example: a URL with host localhost and port 8080 counts as local (8080 is at least
            ' 1024), so default credentials are switched on. The same host on port 80 does not
            ' count, because the port is below 1024.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line. The shadowed UseDefaultCredentials setter
                ' marks the flag True, and resetting it here records that credentials were
                ' switched on automatically rather than by the caller.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint leaves credentials at the base default and marks the flag
                ' True, so later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local endpoint to a remote one can drop
        ''' credentials that were enabled only because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current base URL is local, credentials were
                ' set automatically, and the new value is not local. The old URL is read here,
                ' before the assignment below replaces it. Example: moving from localhost:8080 to
                ' a remote host turns credentials off, while moving to localhost:9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag is not marked as explicit. Moving back to
                    ' a local URL afterwards does not switch credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even False, counts as the caller's decision and
        ''' stops the Url setter from changing credentials from then on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetCurrenciesCompleted As GetCurrenciesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrencyRateCompleted As GetCurrencyRateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrencyRatesCompleted As GetCurrencyRatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetConversionRateCompleted As GetConversionRateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetConversionAmountCompleted As GetConversionAmountCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCultureInfoCompleted As GetCultureInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event ConvertDataTableColumnCompleted As ConvertDataTableColumnCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLastUpdateDateCompleted As GetLastUpdateDateCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCurrencies", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrencies() As String()
            ' An operation with no parameters passes a zero-length array. Invoke returns the reply
            ' values in order, and element 0 holds the return value, cast here to a string array.
            Dim results() As Object = Me.Invoke("GetCurrencies", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrenciesAsync()
            ' Forwards Nothing as userState, so the completion event carries no caller state.
            Me.GetCurrenciesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrenciesAsync(ByVal userState As Object)
            ' The same lazy check appears in every Async overload. The delegate targets this
            ' instance's handler, so the completion is raised as an event of this proxy.
            If (Me.GetCurrenciesOperationCompleted Is Nothing) Then
                Me.GetCurrenciesOperationCompleted = AddressOf Me.OnGetCurrenciesOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the callback with an
            ' InvokeCompletedEventArgs that holds the results, the error, the cancellation flag
            ' and the userState.
            Me.InvokeAsync("GetCurrencies", New Object(-1) {}, Me.GetCurrenciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrenciesOperationCompleted(ByVal arg As Object)
            ' GetCurrenciesCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event. When nobody has subscribed, the reply is dropped and no args object is built.
            If (Not (Me.GetCurrenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array through unchanged. A failure is not thrown here; it
                ' is stored and surfaces only when a handler reads Result.
                RaiseEvent GetCurrenciesCompleted(Me, New GetCurrenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCurrencyRate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrencyRate(ByVal Currency As String, ByVal RateDate As Date) As Decimal
            ' Arguments go in the order the operation declares them, and element 0 of the reply is
            ' cast to Decimal. A reply of another type would fail this cast with an exception.
            Dim results() As Object = Me.Invoke("GetCurrencyRate", New Object() {Currency, RateDate})
            Return CType(results(0),Decimal)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrencyRateAsync(ByVal Currency As String, ByVal RateDate As Date)
            Me.GetCurrencyRateAsync(Currency, RateDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrencyRateAsync(ByVal Currency As String, ByVal RateDate As Date, ByVal userState As Object)
            If (Me.GetCurrencyRateOperationCompleted Is Nothing) Then
                Me.GetCurrencyRateOperationCompleted = AddressOf Me.OnGetCurrencyRateOperationCompleted
            End If
            ' Builds the same argument array as the synchronous call, so both paths send an
            ' identical request.
            Me.InvokeAsync("GetCurrencyRate", New Object() {Currency, RateDate}, Me.GetCurrencyRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrencyRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrencyRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrencyRateCompleted(Me, New GetCurrencyRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCurrencyRates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrencyRates(ByVal RateDate As Date) As System.Data.DataSet
            ' The reply is deserialized into a DataSet, so its tables and schema come from the
            ' service, not from this class.
            Dim results() As Object = Me.Invoke("GetCurrencyRates", New Object() {RateDate})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrencyRatesAsync(ByVal RateDate As Date)
            Me.GetCurrencyRatesAsync(RateDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrencyRatesAsync(ByVal RateDate As Date, ByVal userState As Object)
            If (Me.GetCurrencyRatesOperationCompleted Is Nothing) Then
                Me.GetCurrencyRatesOperationCompleted = AddressOf Me.OnGetCurrencyRatesOperationCompleted
            End If
            Me.InvokeAsync("GetCurrencyRates", New Object() {RateDate}, Me.GetCurrencyRatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrencyRatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrencyRatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrencyRatesCompleted(Me, New GetCurrencyRatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConversionRate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConversionRate(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date) As Decimal
            ' Sends both currency codes plus the date and returns only the rate. Applying it to an
            ' amount is left to the caller or to GetConversionAmount.
            Dim results() As Object = Me.Invoke("GetConversionRate", New Object() {CurrencyFrom, CurrencyTo, RateDate})
            Return CType(results(0),Decimal)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetConversionRateAsync(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date)
            Me.GetConversionRateAsync(CurrencyFrom, CurrencyTo, RateDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetConversionRateAsync(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date, ByVal userState As Object)
            If (Me.GetConversionRateOperationCompleted Is Nothing) Then
                Me.GetConversionRateOperationCompleted = AddressOf Me.OnGetConversionRateOperationCompleted
            End If
            Me.InvokeAsync("GetConversionRate", New Object() {CurrencyFrom, CurrencyTo, RateDate}, Me.GetConversionRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConversionRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConversionRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConversionRateCompleted(Me, New GetConversionRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConversionAmount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConversionAmount(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date, ByVal Amount As Decimal) As Decimal
            ' Amount travels as Decimal in both directions, so the client adds no binary
            ' floating-point rounding to the value sent or received.
            Dim results() As Object = Me.Invoke("GetConversionAmount", New Object() {CurrencyFrom, CurrencyTo, RateDate, Amount})
            Return CType(results(0),Decimal)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetConversionAmountAsync(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date, ByVal Amount As Decimal)
            Me.GetConversionAmountAsync(CurrencyFrom, CurrencyTo, RateDate, Amount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetConversionAmountAsync(ByVal CurrencyFrom As String, ByVal CurrencyTo As String, ByVal RateDate As Date, ByVal Amount As Decimal, ByVal userState As Object)
            If (Me.GetConversionAmountOperationCompleted Is Nothing) Then
                Me.GetConversionAmountOperationCompleted = AddressOf Me.OnGetConversionAmountOperationCompleted
            End If
            Me.InvokeAsync("GetConversionAmount", New Object() {CurrencyFrom, CurrencyTo, RateDate, Amount}, Me.GetConversionAmountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConversionAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConversionAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConversionAmountCompleted(Me, New GetConversionAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCultureInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCultureInfo(ByVal Currency As String) As String
            ' Returns whatever string the service sends as element 0; the result is not parsed
            ' into a culture object here.
            Dim results() As Object = Me.Invoke("GetCultureInfo", New Object() {Currency})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCultureInfoAsync(ByVal Currency As String)
            Me.GetCultureInfoAsync(Currency, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCultureInfoAsync(ByVal Currency As String, ByVal userState As Object)
            If (Me.GetCultureInfoOperationCompleted Is Nothing) Then
                Me.GetCultureInfoOperationCompleted = AddressOf Me.OnGetCultureInfoOperationCompleted
            End If
            Me.InvokeAsync("GetCultureInfo", New Object() {Currency}, Me.GetCultureInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCultureInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCultureInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCultureInfoCompleted(Me, New GetCultureInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConvertDataTableColumn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConvertDataTableColumn(ByRef ds As System.Data.DataSet, ByVal TableIndex As Integer, ByVal ColumnName As String, ByVal FromCurrency As String, ByVal ToCurrency As String)
            ' The DataSet is serialized into the request, and the service sends a DataSet back as
            ' the first reply value.
            Dim results() As Object = Me.Invoke("ConvertDataTableColumn", New Object() {ds, TableIndex, ColumnName, FromCurrency, ToCurrency})
            ' Replaces the caller's reference with the deserialized reply. After the call the
            ' caller holds a new object, not the one it passed in.
            ds = CType(results(0),System.Data.DataSet)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConvertDataTableColumnAsync(ByVal ds As System.Data.DataSet, ByVal TableIndex As Integer, ByVal ColumnName As String, ByVal FromCurrency As String, ByVal ToCurrency As String)
            ' Here ds is ByVal, so the converted DataSet never comes back through the argument. It
            ' is delivered only through ConvertDataTableColumnCompletedEventArgs in the completion
            ' event.
            Me.ConvertDataTableColumnAsync(ds, TableIndex, ColumnName, FromCurrency, ToCurrency, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConvertDataTableColumnAsync(ByVal ds As System.Data.DataSet, ByVal TableIndex As Integer, ByVal ColumnName As String, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal userState As Object)
            If (Me.ConvertDataTableColumnOperationCompleted Is Nothing) Then
                Me.ConvertDataTableColumnOperationCompleted = AddressOf Me.OnConvertDataTableColumnOperationCompleted
            End If
            Me.InvokeAsync("ConvertDataTableColumn", New Object() {ds, TableIndex, ColumnName, FromCurrency, ToCurrency}, Me.ConvertDataTableColumnOperationCompleted, userState)
        End Sub
        
        Private Sub OnConvertDataTableColumnOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConvertDataTableColumnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConvertDataTableColumnCompleted(Me, New ConvertDataTableColumnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLastUpdateDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastUpdateDate() As Date
            Dim results() As Object = Me.Invoke("GetLastUpdateDate", New Object(-1) {})
            ' Element 0 is cast to Date. As with every synchronous method here, a SOAP fault or
            ' transport failure surfaces as an exception from Invoke before this line runs.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLastUpdateDateAsync()
            Me.GetLastUpdateDateAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLastUpdateDateAsync(ByVal userState As Object)
            If (Me.GetLastUpdateDateOperationCompleted Is Nothing) Then
                Me.GetLastUpdateDateOperationCompleted = AddressOf Me.OnGetLastUpdateDateOperationCompleted
            End If
            ' Uses a zero-length argument array like the synchronous version, so the userState is
            ' the only value that tells concurrent calls apart in their completion events.
            Me.InvokeAsync("GetLastUpdateDate", New Object(-1) {}, Me.GetLastUpdateDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLastUpdateDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLastUpdateDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLastUpdateDateCompleted(Me, New GetLastUpdateDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call that was started with this same userState object.
            ' That is why callers who may cancel must pass their own userState to the Async
            ' overloads.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host name is localhost, in any letter case, and its
        ''' port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before reaching the Uri constructor, which would throw on a
            ' null string.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException, and
            ' that exception propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCurrenciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values exactly as the proxy's completion handler passed them in.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly, such as the proxy's completion handler,
        ''' can create these objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws if the call ended with an error or was cancelled, so results(0) is read
                ' only after success. Handlers that must not throw should check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the currency list, the same position the synchronous
                ' GetCurrencies reads.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCurrencyRateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the reply array that the GetCurrencyRate completion handler passed in, in the same
        ''' layout the synchronous call receives from Invoke.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array without copying it. The base class already holds the exception, the
            ' cancellation flag and the userState.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Decimal
            Get
                ' Same guard as the other event-args class: a failed or cancelled rate request
                ' throws here instead of returning a default zero.
                Me.RaiseExceptionIfNecessary
                ' Cast to Decimal from element 0, mirroring GetCurrencyRate, so the async and
                ' synchronous paths yield the same value for the same reply.
                Return CType(Me.results(0),Decimal)
            End Get
        End Property
    End Class
    
End Namespace

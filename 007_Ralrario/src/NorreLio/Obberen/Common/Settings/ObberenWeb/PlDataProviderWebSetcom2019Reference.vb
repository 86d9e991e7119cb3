' Carries the outcome of an asynchronous UpdatesCheck2017 call to its handlers, with the results
' array alongside any error, the cancellation flag and the caller's state.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace NorreLio.Obberen.Common.Settings.ObberenWeb

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class UpdatesCheck2017CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the whole array, but Result reads only its first element.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NorreLio.Obberen.Common.Settings.ObberenWeb.clUpdate
            Get
                ' Throws if the call failed or was cancelled, so no result is read from an
                ' unfinished call.
                Me.RaiseExceptionIfNecessary
                ' If element zero is not a clUpdate, CType throws.
                Return CType(Me.results(0),NorreLio.Obberen.Common.Settings.ObberenWeb.clUpdate)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub UpdatesCheck2017CompletedEventHandler(ByVal sender As Object, ByVal e As UpdatesCheck2017CompletedEventArgs)
End Namespace

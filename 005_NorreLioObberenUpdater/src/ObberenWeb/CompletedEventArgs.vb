' Stand-in, written for the build: the completion delegates and EventArgs of the 8 PalladWebWPF
' operations that Reference.vb (from an older proxy) lacks, with only the constructor the proxy calls.
Namespace ObberenWeb

    ''' <summary>
    ''' Handler signature for the FindDealers2012 completion event: the sender plus the matching
    ''' event args type declared just below.
    ''' </summary>
    Public Delegate Sub FindDealers2012CompletedEventHandler(ByVal sender As Object, ByVal e As FindDealers2012CompletedEventArgs)

    ''' <summary>
    ''' Outcome of one asynchronous FindDealers2012 call; AsyncCompletedEventArgs supplies Error,
    ''' Cancelled and UserState, and RaiseExceptionIfNecessary throws when the call failed or was
    ''' cancelled.
    ''' </summary>
    Public Class FindDealers2012CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy raising the event, can create
        ''' it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, the cancel flag and the caller's state object as
            ' passed.
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as FindDealers2012CompletedEventHandler, for the FindAccountants2012 operation.
    ''' </summary>
    Public Delegate Sub FindAccountants2012CompletedEventHandler(ByVal sender As Object, ByVal e As FindAccountants2012CompletedEventArgs)

    ''' <summary>
    ''' Reports FindAccountants2012 completion; check Error and Cancelled before acting on the
    ''' outcome.
    ''' </summary>
    Public Class FindAccountants2012CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for the UpdatesCheck2023 completion event, following the pattern of the types above.
    ''' </summary>
    Public Delegate Sub UpdatesCheck2023CompletedEventHandler(ByVal sender As Object, ByVal e As UpdatesCheck2023CompletedEventArgs)

    ''' <summary>
    ''' Completion data for UpdatesCheck2023; a handler that reads the outcome should call
    ''' RaiseExceptionIfNecessary first so an error is not mistaken for success.
    ''' </summary>
    Public Class UpdatesCheck2023CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for RegisterUsingPrevRelease completion; sender is the object that raised the event.
    ''' </summary>
    Public Delegate Sub RegisterUsingPrevReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterUsingPrevReleaseCompletedEventArgs)

    Public Class RegisterUsingPrevReleaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for ReturnProductActiveFlag completion.
    ''' </summary>
    Public Delegate Sub ReturnProductActiveFlagCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnProductActiveFlagCompletedEventArgs)

    Public Class ReturnProductActiveFlagCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for GetUsersCount completion.
    ''' </summary>
    Public Delegate Sub GetUsersCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersCountCompletedEventArgs)

    Public Class GetUsersCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for GetRegisteredUserDetails completion.
    ''' </summary>
    Public Delegate Sub GetRegisteredUserDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRegisteredUserDetailsCompletedEventArgs)

    Public Class GetRegisteredUserDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Handler for GetActivatedUserDetails completion.
    ''' </summary>
    Public Delegate Sub GetActivatedUserDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivatedUserDetailsCompletedEventArgs)

    Public Class GetActivatedUserDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' The userState given here comes back as UserState, letting a handler match the event to
        ''' the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

End Namespace

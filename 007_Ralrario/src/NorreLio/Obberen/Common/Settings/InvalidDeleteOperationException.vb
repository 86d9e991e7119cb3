' An exception for a refused delete that carries a fixed title and fixed resolution text alongside
' the standard message and inner exception. The three constructors pass their arguments straight
' to ApplicationException, and a caller can show ErrorTitle and Resolve to the user.
Namespace NorreLio.Obberen.Common.Settings
Public Class InvalidDeleteOperationException
    Inherits ApplicationException
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

    ''' <summary>
    ''' Returns the same title for every instance, whatever message was given to the constructor.
    ''' </summary>
    Public ReadOnly Property ErrorTitle() As String
        Get
            Return "Invalid Delete Operation has Occurred"
        End Get
    End Property

    Public ReadOnly Property Resolve() As String
        Get
            ' The two literals are joined with & into one string, so callers always get the same
            ' full text.
            Return "This error can occur when you are trying to delete an item that depends on other items, or if this item has history or value entries associated with it. As an example, you cannot delete accounts that are linked to account sets. You must first remove the account from the account set first. Please check all " &
                "associated information that would be linked to this item and try again. If you continue to receive this error and cannot resolve it, please contact your nearest Obberen Business Partner to help you."
        End Get
    End Property

End Class
End Namespace

' An exception for a transaction that would leave a bin with a negative quantity, carrying a fixed
' title and fixed guidance beside the message passed to ApplicationException.
Namespace NorreLio.Obberen.Common.Settings
Public Class NoNegativeBinInventoryException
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

    Public ReadOnly Property ErrorTitle() As String
        Get
            Return "Transaction would leave the Bin with a Negative Quantity."
        End Get
    End Property

    ''' <summary>
    ''' Gives two ways out for the user: bring in stock, or allow negative inventory in company
    ''' options.
    ''' </summary>
    Public ReadOnly Property Resolve() As String
        Get
            Return "The transaction you are trying to process would leave one or more inventory items in negative quantity. Negative inventory is not allowed per your company options. In order to resolve this message, either bring in the necessary stock via purchases or adjustments or turn on negative inventory under company options."
        End Get
    End Property

End Class
End Namespace

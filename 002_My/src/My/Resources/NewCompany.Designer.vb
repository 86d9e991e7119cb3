Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of NewCompany.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class NewCompany

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.NewCompany", GetType(NewCompany).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property ObberenNew() As String
            Get
                Return ResourceManager.GetString("ObberenNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ObberenNewEnt() As String
            Get
                Return ResourceManager.GetString("ObberenNewEnt", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

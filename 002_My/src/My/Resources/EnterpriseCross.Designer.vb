Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of EnterpriseCross.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class EnterpriseCross

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.EnterpriseCross", GetType(EnterpriseCross).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property EnterpriseCross1() As String
            Get
                Return ResourceManager.GetString("EnterpriseCross1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterpriseCross2() As String
            Get
                Return ResourceManager.GetString("EnterpriseCross2", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

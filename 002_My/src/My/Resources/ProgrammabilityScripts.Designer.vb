Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of ProgrammabilityScripts.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class ProgrammabilityScripts

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.ProgrammabilityScripts", GetType(ProgrammabilityScripts).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Functions() As String
            Get
                Return ResourceManager.GetString("Functions", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property StoredProcedures() As String
            Get
                Return ResourceManager.GetString("StoredProcedures", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Views() As String
            Get
                Return ResourceManager.GetString("Views", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

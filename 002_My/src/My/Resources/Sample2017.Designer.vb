Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of Sample2017.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class Sample2017

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Sample2017", GetType(Sample2017).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property SampleBusiness2017() As String
            Get
                Return ResourceManager.GetString("SampleBusiness2017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SampleEnterprise2017() As String
            Get
                Return ResourceManager.GetString("SampleEnterprise2017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SampleIndividual2017() As String
            Get
                Return ResourceManager.GetString("SampleIndividual2017", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

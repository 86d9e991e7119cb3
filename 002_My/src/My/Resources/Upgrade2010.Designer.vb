Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2010
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2010", GetType(Upgrade2010).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Database1015() As String
            Get
                Return ResourceManager.GetString("Database1015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1016() As String
            Get
                Return ResourceManager.GetString("Database1016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1017() As String
            Get
                Return ResourceManager.GetString("Database1017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1018() As String
            Get
                Return ResourceManager.GetString("Database1018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1019() As String
            Get
                Return ResourceManager.GetString("Database1019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1020() As String
            Get
                Return ResourceManager.GetString("Database1020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1021() As String
            Get
                Return ResourceManager.GetString("Database1021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database42() As String
            Get
                Return ResourceManager.GetString("Database42", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database43() As String
            Get
                Return ResourceManager.GetString("Database43", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database44() As String
            Get
                Return ResourceManager.GetString("Database44", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database45() As String
            Get
                Return ResourceManager.GetString("Database45", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database46() As String
            Get
                Return ResourceManager.GetString("Database46", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database47() As String
            Get
                Return ResourceManager.GetString("Database47", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database48() As String
            Get
                Return ResourceManager.GetString("Database48", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2009
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2009", GetType(Upgrade2009).Assembly)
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
        
        Friend Shared ReadOnly Property Database1001() As String
            Get
                Return ResourceManager.GetString("Database1001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1002() As String
            Get
                Return ResourceManager.GetString("Database1002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1003() As String
            Get
                Return ResourceManager.GetString("Database1003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1004() As String
            Get
                Return ResourceManager.GetString("Database1004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1005() As String
            Get
                Return ResourceManager.GetString("Database1005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1006() As String
            Get
                Return ResourceManager.GetString("Database1006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1007() As String
            Get
                Return ResourceManager.GetString("Database1007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1008() As String
            Get
                Return ResourceManager.GetString("Database1008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1009() As String
            Get
                Return ResourceManager.GetString("Database1009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1010() As String
            Get
                Return ResourceManager.GetString("Database1010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1011() As String
            Get
                Return ResourceManager.GetString("Database1011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1012() As String
            Get
                Return ResourceManager.GetString("Database1012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1013() As String
            Get
                Return ResourceManager.GetString("Database1013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1014() As String
            Get
                Return ResourceManager.GetString("Database1014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database37() As String
            Get
                Return ResourceManager.GetString("Database37", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database38() As String
            Get
                Return ResourceManager.GetString("Database38", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database39() As String
            Get
                Return ResourceManager.GetString("Database39", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database40() As String
            Get
                Return ResourceManager.GetString("Database40", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database41() As String
            Get
                Return ResourceManager.GetString("Database41", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

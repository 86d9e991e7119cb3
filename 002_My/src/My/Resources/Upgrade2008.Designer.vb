Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2008
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2008", GetType(Upgrade2008).Assembly)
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
        
        Friend Shared ReadOnly Property Database17() As String
            Get
                Return ResourceManager.GetString("Database17", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database18() As String
            Get
                Return ResourceManager.GetString("Database18", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database19() As String
            Get
                Return ResourceManager.GetString("Database19", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database20() As String
            Get
                Return ResourceManager.GetString("Database20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database21() As String
            Get
                Return ResourceManager.GetString("Database21", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database22() As String
            Get
                Return ResourceManager.GetString("Database22", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database23() As String
            Get
                Return ResourceManager.GetString("Database23", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database24() As String
            Get
                Return ResourceManager.GetString("Database24", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database25() As String
            Get
                Return ResourceManager.GetString("Database25", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database26() As String
            Get
                Return ResourceManager.GetString("Database26", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database27() As String
            Get
                Return ResourceManager.GetString("Database27", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database28() As String
            Get
                Return ResourceManager.GetString("Database28", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database29() As String
            Get
                Return ResourceManager.GetString("Database29", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database30() As String
            Get
                Return ResourceManager.GetString("Database30", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database31() As String
            Get
                Return ResourceManager.GetString("Database31", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database32() As String
            Get
                Return ResourceManager.GetString("Database32", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database33() As String
            Get
                Return ResourceManager.GetString("Database33", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database34() As String
            Get
                Return ResourceManager.GetString("Database34", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database35() As String
            Get
                Return ResourceManager.GetString("Database35", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database36() As String
            Get
                Return ResourceManager.GetString("Database36", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ralrario.Obberen.Common.Database.Upgrade2008", GetType(Upgrade2008).Assembly)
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
    
    '<summary>
    '  A strongly-typed resource class, for looking up localized strings, etc.
    '</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ralrario.Obberen.Common.Database.Upgrade2009", GetType(Upgrade2009).Assembly)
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
    
    '<summary>
    '  A strongly-typed resource class, for looking up localized strings, etc.
    '</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ralrario.Obberen.Common.Database.Upgrade2010", GetType(Upgrade2010).Assembly)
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
    
    '<summary>
    '  A strongly-typed resource class, for looking up localized strings, etc.
    '</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2011
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ralrario.Obberen.Common.Database.Upgrade2011", GetType(Upgrade2011).Assembly)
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
        
        Friend Shared ReadOnly Property Database100002() As String
            Get
                Return ResourceManager.GetString("Database100002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100003() As String
            Get
                Return ResourceManager.GetString("Database100003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100004() As String
            Get
                Return ResourceManager.GetString("Database100004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100005() As String
            Get
                Return ResourceManager.GetString("Database100005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100006() As String
            Get
                Return ResourceManager.GetString("Database100006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100007() As String
            Get
                Return ResourceManager.GetString("Database100007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100008() As String
            Get
                Return ResourceManager.GetString("Database100008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100009() As String
            Get
                Return ResourceManager.GetString("Database100009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1022() As String
            Get
                Return ResourceManager.GetString("Database1022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1023() As String
            Get
                Return ResourceManager.GetString("Database1023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1024() As String
            Get
                Return ResourceManager.GetString("Database1024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1025() As String
            Get
                Return ResourceManager.GetString("Database1025", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1026() As String
            Get
                Return ResourceManager.GetString("Database1026", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1027() As String
            Get
                Return ResourceManager.GetString("Database1027", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1028() As String
            Get
                Return ResourceManager.GetString("Database1028", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1029() As String
            Get
                Return ResourceManager.GetString("Database1029", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1030() As String
            Get
                Return ResourceManager.GetString("Database1030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database49() As String
            Get
                Return ResourceManager.GetString("Database49", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database50() As String
            Get
                Return ResourceManager.GetString("Database50", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database51() As String
            Get
                Return ResourceManager.GetString("Database51", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database52() As String
            Get
                Return ResourceManager.GetString("Database52", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database53() As String
            Get
                Return ResourceManager.GetString("Database53", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database54() As String
            Get
                Return ResourceManager.GetString("Database54", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database55() As String
            Get
                Return ResourceManager.GetString("Database55", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database56() As String
            Get
                Return ResourceManager.GetString("Database56", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database57() As String
            Get
                Return ResourceManager.GetString("Database57", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

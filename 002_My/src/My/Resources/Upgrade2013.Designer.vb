Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2013
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2013", GetType(Upgrade2013).Assembly)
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
        
        Friend Shared ReadOnly Property Database100030() As String
            Get
                Return ResourceManager.GetString("Database100030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100031() As String
            Get
                Return ResourceManager.GetString("Database100031", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database100032() As String
            Get
                Return ResourceManager.GetString("Database100032", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1102() As String
            Get
                Return ResourceManager.GetString("Database1102", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1103() As String
            Get
                Return ResourceManager.GetString("Database1103", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1104() As String
            Get
                Return ResourceManager.GetString("Database1104", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1105() As String
            Get
                Return ResourceManager.GetString("Database1105", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1106() As String
            Get
                Return ResourceManager.GetString("Database1106", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1107() As String
            Get
                Return ResourceManager.GetString("Database1107", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1108() As String
            Get
                Return ResourceManager.GetString("Database1108", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1109() As String
            Get
                Return ResourceManager.GetString("Database1109", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1110() As String
            Get
                Return ResourceManager.GetString("Database1110", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1111() As String
            Get
                Return ResourceManager.GetString("Database1111", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1112() As String
            Get
                Return ResourceManager.GetString("Database1112", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1113() As String
            Get
                Return ResourceManager.GetString("Database1113", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1114() As String
            Get
                Return ResourceManager.GetString("Database1114", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1115() As String
            Get
                Return ResourceManager.GetString("Database1115", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1116() As String
            Get
                Return ResourceManager.GetString("Database1116", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1117() As String
            Get
                Return ResourceManager.GetString("Database1117", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1118() As String
            Get
                Return ResourceManager.GetString("Database1118", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1119() As String
            Get
                Return ResourceManager.GetString("Database1119", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1120() As String
            Get
                Return ResourceManager.GetString("Database1120", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1121() As String
            Get
                Return ResourceManager.GetString("Database1121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1122() As String
            Get
                Return ResourceManager.GetString("Database1122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1123() As String
            Get
                Return ResourceManager.GetString("Database1123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1124() As String
            Get
                Return ResourceManager.GetString("Database1124", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1125() As String
            Get
                Return ResourceManager.GetString("Database1125", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1126() As String
            Get
                Return ResourceManager.GetString("Database1126", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1127() As String
            Get
                Return ResourceManager.GetString("Database1127", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1128() As String
            Get
                Return ResourceManager.GetString("Database1128", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1129() As String
            Get
                Return ResourceManager.GetString("Database1129", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1130() As String
            Get
                Return ResourceManager.GetString("Database1130", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1131() As String
            Get
                Return ResourceManager.GetString("Database1131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1132() As String
            Get
                Return ResourceManager.GetString("Database1132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1133() As String
            Get
                Return ResourceManager.GetString("Database1133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1134() As String
            Get
                Return ResourceManager.GetString("Database1134", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1135() As String
            Get
                Return ResourceManager.GetString("Database1135", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1136() As String
            Get
                Return ResourceManager.GetString("Database1136", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1137() As String
            Get
                Return ResourceManager.GetString("Database1137", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1138() As String
            Get
                Return ResourceManager.GetString("Database1138", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1139() As String
            Get
                Return ResourceManager.GetString("Database1139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1140() As String
            Get
                Return ResourceManager.GetString("Database1140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1141() As String
            Get
                Return ResourceManager.GetString("Database1141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1142() As String
            Get
                Return ResourceManager.GetString("Database1142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1143() As String
            Get
                Return ResourceManager.GetString("Database1143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1144() As String
            Get
                Return ResourceManager.GetString("Database1144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1145() As String
            Get
                Return ResourceManager.GetString("Database1145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1146() As String
            Get
                Return ResourceManager.GetString("Database1146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1147() As String
            Get
                Return ResourceManager.GetString("Database1147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1148() As String
            Get
                Return ResourceManager.GetString("Database1148", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1149() As String
            Get
                Return ResourceManager.GetString("Database1149", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1150() As String
            Get
                Return ResourceManager.GetString("Database1150", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1151() As String
            Get
                Return ResourceManager.GetString("Database1151", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1152() As String
            Get
                Return ResourceManager.GetString("Database1152", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database1153() As String
            Get
                Return ResourceManager.GetString("Database1153", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Database79() As String
            Get
                Return ResourceManager.GetString("Database79", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

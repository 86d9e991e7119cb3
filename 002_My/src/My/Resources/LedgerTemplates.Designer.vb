Option Strict Off
Option Explicit On

Imports System

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class LedgerTemplates
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ralrario.Obberen.Common.Database.LedgerTemplates", GetType(LedgerTemplates).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property CurrencyDictionary() As String
            Get
                Return ResourceManager.GetString("CurrencyDictionary", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DepositSlipDenom() As String
            Get
                Return ResourceManager.GetString("DepositSlipDenom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLBusinessExtended() As String
            Get
                Return ResourceManager.GetString("GLBusinessExtended", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLBusinessGeneric() As String
            Get
                Return ResourceManager.GetString("GLBusinessGeneric", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLEntExtended() As String
            Get
                Return ResourceManager.GetString("GLEntExtended", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLEntGeneric() As String
            Get
                Return ResourceManager.GetString("GLEntGeneric", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLIndExtended() As String
            Get
                Return ResourceManager.GetString("GLIndExtended", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLIndGeneric() As String
            Get
                Return ResourceManager.GetString("GLIndGeneric", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GLIndividual() As String
            Get
                Return ResourceManager.GetString("GLIndividual", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

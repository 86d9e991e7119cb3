Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Upgrade2022

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2022", GetType(Upgrade2022).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property Database1374() As String
            Get
                Return ResourceManager.GetString("Database1374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1375() As String
            Get
                Return ResourceManager.GetString("Database1375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1376() As String
            Get
                Return ResourceManager.GetString("Database1376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1377() As String
            Get
                Return ResourceManager.GetString("Database1377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1378() As String
            Get
                Return ResourceManager.GetString("Database1378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1379() As String
            Get
                Return ResourceManager.GetString("Database1379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1380() As String
            Get
                Return ResourceManager.GetString("Database1380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1381() As String
            Get
                Return ResourceManager.GetString("Database1381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1382() As String
            Get
                Return ResourceManager.GetString("Database1382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1383() As String
            Get
                Return ResourceManager.GetString("Database1383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1384() As String
            Get
                Return ResourceManager.GetString("Database1384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1385() As String
            Get
                Return ResourceManager.GetString("Database1385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1386() As String
            Get
                Return ResourceManager.GetString("Database1386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1387() As String
            Get
                Return ResourceManager.GetString("Database1387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1388() As String
            Get
                Return ResourceManager.GetString("Database1388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1389() As String
            Get
                Return ResourceManager.GetString("Database1389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1390() As String
            Get
                Return ResourceManager.GetString("Database1390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1391() As String
            Get
                Return ResourceManager.GetString("Database1391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1392() As String
            Get
                Return ResourceManager.GetString("Database1392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1393() As String
            Get
                Return ResourceManager.GetString("Database1393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1394() As String
            Get
                Return ResourceManager.GetString("Database1394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1395() As String
            Get
                Return ResourceManager.GetString("Database1395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1396() As String
            Get
                Return ResourceManager.GetString("Database1396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1397() As String
            Get
                Return ResourceManager.GetString("Database1397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1398() As String
            Get
                Return ResourceManager.GetString("Database1398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1399() As String
            Get
                Return ResourceManager.GetString("Database1399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1400() As String
            Get
                Return ResourceManager.GetString("Database1400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1401() As String
            Get
                Return ResourceManager.GetString("Database1401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1402() As String
            Get
                Return ResourceManager.GetString("Database1402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1403() As String
            Get
                Return ResourceManager.GetString("Database1403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1404() As String
            Get
                Return ResourceManager.GetString("Database1404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1405() As String
            Get
                Return ResourceManager.GetString("Database1405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1406() As String
            Get
                Return ResourceManager.GetString("Database1406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1407() As String
            Get
                Return ResourceManager.GetString("Database1407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1408() As String
            Get
                Return ResourceManager.GetString("Database1408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1409() As String
            Get
                Return ResourceManager.GetString("Database1409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1410() As String
            Get
                Return ResourceManager.GetString("Database1410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1411() As String
            Get
                Return ResourceManager.GetString("Database1411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1412() As String
            Get
                Return ResourceManager.GetString("Database1412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1413() As String
            Get
                Return ResourceManager.GetString("Database1413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1414() As String
            Get
                Return ResourceManager.GetString("Database1414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1415() As String
            Get
                Return ResourceManager.GetString("Database1415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1416() As String
            Get
                Return ResourceManager.GetString("Database1416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1417() As String
            Get
                Return ResourceManager.GetString("Database1417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1418() As String
            Get
                Return ResourceManager.GetString("Database1418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1419() As String
            Get
                Return ResourceManager.GetString("Database1419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1420() As String
            Get
                Return ResourceManager.GetString("Database1420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1421() As String
            Get
                Return ResourceManager.GetString("Database1421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1422() As String
            Get
                Return ResourceManager.GetString("Database1422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1423() As String
            Get
                Return ResourceManager.GetString("Database1423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1424() As String
            Get
                Return ResourceManager.GetString("Database1424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1425() As String
            Get
                Return ResourceManager.GetString("Database1425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1426() As String
            Get
                Return ResourceManager.GetString("Database1426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1427() As String
            Get
                Return ResourceManager.GetString("Database1427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1428() As String
            Get
                Return ResourceManager.GetString("Database1428", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

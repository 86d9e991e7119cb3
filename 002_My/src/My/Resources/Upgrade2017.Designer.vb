Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of Upgrade2017.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class Upgrade2017

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2017", GetType(Upgrade2017).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Database100063() As String
            Get
                Return ResourceManager.GetString("Database100063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100080() As String
            Get
                Return ResourceManager.GetString("Database100080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100081() As String
            Get
                Return ResourceManager.GetString("Database100081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1256() As String
            Get
                Return ResourceManager.GetString("Database1256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1257() As String
            Get
                Return ResourceManager.GetString("Database1257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1258() As String
            Get
                Return ResourceManager.GetString("Database1258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1259() As String
            Get
                Return ResourceManager.GetString("Database1259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1260() As String
            Get
                Return ResourceManager.GetString("Database1260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1261() As String
            Get
                Return ResourceManager.GetString("Database1261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1262() As String
            Get
                Return ResourceManager.GetString("Database1262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1263() As String
            Get
                Return ResourceManager.GetString("Database1263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1264() As String
            Get
                Return ResourceManager.GetString("Database1264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1265() As String
            Get
                Return ResourceManager.GetString("Database1265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1266() As String
            Get
                Return ResourceManager.GetString("Database1266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1267() As String
            Get
                Return ResourceManager.GetString("Database1267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1268() As String
            Get
                Return ResourceManager.GetString("Database1268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1269() As String
            Get
                Return ResourceManager.GetString("Database1269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1270() As String
            Get
                Return ResourceManager.GetString("Database1270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1271() As String
            Get
                Return ResourceManager.GetString("Database1271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1272() As String
            Get
                Return ResourceManager.GetString("Database1272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1273() As String
            Get
                Return ResourceManager.GetString("Database1273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1274() As String
            Get
                Return ResourceManager.GetString("Database1274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1275() As String
            Get
                Return ResourceManager.GetString("Database1275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1276() As String
            Get
                Return ResourceManager.GetString("Database1276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1277() As String
            Get
                Return ResourceManager.GetString("Database1277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1278() As String
            Get
                Return ResourceManager.GetString("Database1278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1279() As String
            Get
                Return ResourceManager.GetString("Database1279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1280() As String
            Get
                Return ResourceManager.GetString("Database1280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1281() As String
            Get
                Return ResourceManager.GetString("Database1281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1282() As String
            Get
                Return ResourceManager.GetString("Database1282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1283() As String
            Get
                Return ResourceManager.GetString("Database1283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1284() As String
            Get
                Return ResourceManager.GetString("Database1284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1285() As String
            Get
                Return ResourceManager.GetString("Database1285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1286() As String
            Get
                Return ResourceManager.GetString("Database1286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1287() As String
            Get
                Return ResourceManager.GetString("Database1287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1288() As String
            Get
                Return ResourceManager.GetString("Database1288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1289() As String
            Get
                Return ResourceManager.GetString("Database1289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1290() As String
            Get
                Return ResourceManager.GetString("Database1290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1291() As String
            Get
                Return ResourceManager.GetString("Database1291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1292() As String
            Get
                Return ResourceManager.GetString("Database1292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1293() As String
            Get
                Return ResourceManager.GetString("Database1293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1294() As String
            Get
                Return ResourceManager.GetString("Database1294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1295() As String
            Get
                Return ResourceManager.GetString("Database1295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1296() As String
            Get
                Return ResourceManager.GetString("Database1296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1297() As String
            Get
                Return ResourceManager.GetString("Database1297", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

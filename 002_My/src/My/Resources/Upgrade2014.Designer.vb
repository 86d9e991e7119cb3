Option Strict On
Option Explicit On

Namespace My.Resources

    '<summary>
    '  Script resources of clDBOpts: the strongly typed class of Upgrade2014.resources, with the
    '  properties clDBOpts reads.
    '</summary>
    Friend Class Upgrade2014

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NorreLio.Obberen.Common.Database.Upgrade2014", GetType(Upgrade2014).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Database100033() As String
            Get
                Return ResourceManager.GetString("Database100033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100034() As String
            Get
                Return ResourceManager.GetString("Database100034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100035() As String
            Get
                Return ResourceManager.GetString("Database100035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100036() As String
            Get
                Return ResourceManager.GetString("Database100036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100037() As String
            Get
                Return ResourceManager.GetString("Database100037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100038() As String
            Get
                Return ResourceManager.GetString("Database100038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100039() As String
            Get
                Return ResourceManager.GetString("Database100039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100040() As String
            Get
                Return ResourceManager.GetString("Database100040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100060() As String
            Get
                Return ResourceManager.GetString("Database100060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100061() As String
            Get
                Return ResourceManager.GetString("Database100061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database100062() As String
            Get
                Return ResourceManager.GetString("Database100062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1154() As String
            Get
                Return ResourceManager.GetString("Database1154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1155() As String
            Get
                Return ResourceManager.GetString("Database1155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1156() As String
            Get
                Return ResourceManager.GetString("Database1156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1157() As String
            Get
                Return ResourceManager.GetString("Database1157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1158() As String
            Get
                Return ResourceManager.GetString("Database1158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1159() As String
            Get
                Return ResourceManager.GetString("Database1159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1160() As String
            Get
                Return ResourceManager.GetString("Database1160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1161() As String
            Get
                Return ResourceManager.GetString("Database1161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1162() As String
            Get
                Return ResourceManager.GetString("Database1162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1163() As String
            Get
                Return ResourceManager.GetString("Database1163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1164() As String
            Get
                Return ResourceManager.GetString("Database1164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1165() As String
            Get
                Return ResourceManager.GetString("Database1165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1166() As String
            Get
                Return ResourceManager.GetString("Database1166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1167() As String
            Get
                Return ResourceManager.GetString("Database1167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1168() As String
            Get
                Return ResourceManager.GetString("Database1168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1169() As String
            Get
                Return ResourceManager.GetString("Database1169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1170() As String
            Get
                Return ResourceManager.GetString("Database1170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1171() As String
            Get
                Return ResourceManager.GetString("Database1171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1172() As String
            Get
                Return ResourceManager.GetString("Database1172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1173() As String
            Get
                Return ResourceManager.GetString("Database1173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1174() As String
            Get
                Return ResourceManager.GetString("Database1174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1175() As String
            Get
                Return ResourceManager.GetString("Database1175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1176() As String
            Get
                Return ResourceManager.GetString("Database1176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1177() As String
            Get
                Return ResourceManager.GetString("Database1177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1178() As String
            Get
                Return ResourceManager.GetString("Database1178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1179() As String
            Get
                Return ResourceManager.GetString("Database1179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1200() As String
            Get
                Return ResourceManager.GetString("Database1200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1201() As String
            Get
                Return ResourceManager.GetString("Database1201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1202() As String
            Get
                Return ResourceManager.GetString("Database1202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1203() As String
            Get
                Return ResourceManager.GetString("Database1203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1204() As String
            Get
                Return ResourceManager.GetString("Database1204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1205() As String
            Get
                Return ResourceManager.GetString("Database1205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1206() As String
            Get
                Return ResourceManager.GetString("Database1206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1207() As String
            Get
                Return ResourceManager.GetString("Database1207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1208() As String
            Get
                Return ResourceManager.GetString("Database1208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1209() As String
            Get
                Return ResourceManager.GetString("Database1209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1210() As String
            Get
                Return ResourceManager.GetString("Database1210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1211() As String
            Get
                Return ResourceManager.GetString("Database1211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1212() As String
            Get
                Return ResourceManager.GetString("Database1212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1213() As String
            Get
                Return ResourceManager.GetString("Database1213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1214() As String
            Get
                Return ResourceManager.GetString("Database1214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1215() As String
            Get
                Return ResourceManager.GetString("Database1215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1216() As String
            Get
                Return ResourceManager.GetString("Database1216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1217() As String
            Get
                Return ResourceManager.GetString("Database1217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1218() As String
            Get
                Return ResourceManager.GetString("Database1218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1219() As String
            Get
                Return ResourceManager.GetString("Database1219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1220() As String
            Get
                Return ResourceManager.GetString("Database1220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1221() As String
            Get
                Return ResourceManager.GetString("Database1221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1222() As String
            Get
                Return ResourceManager.GetString("Database1222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1223() As String
            Get
                Return ResourceManager.GetString("Database1223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1250() As String
            Get
                Return ResourceManager.GetString("Database1250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1251() As String
            Get
                Return ResourceManager.GetString("Database1251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1252() As String
            Get
                Return ResourceManager.GetString("Database1252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1253() As String
            Get
                Return ResourceManager.GetString("Database1253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1254() As String
            Get
                Return ResourceManager.GetString("Database1254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database1255() As String
            Get
                Return ResourceManager.GetString("Database1255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database80() As String
            Get
                Return ResourceManager.GetString("Database80", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database81() As String
            Get
                Return ResourceManager.GetString("Database81", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database82() As String
            Get
                Return ResourceManager.GetString("Database82", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Database83() As String
            Get
                Return ResourceManager.GetString("Database83", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

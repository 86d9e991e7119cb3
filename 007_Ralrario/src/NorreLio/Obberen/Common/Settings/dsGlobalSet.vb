Namespace NorreLio.Obberen.Common.Settings
Partial Public Class dsGlobalSet

End Class
End Namespace

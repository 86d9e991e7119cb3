Namespace NorreLio.QuataRoController
''' <summary>
''' The custom commands the service takes in OnCustomCommand.
''' </summary>
Public Enum nlQuataRoCommand
    Backup_Now_Local = 222
    Backup_Now_Remote = 223
End Enum
End Namespace

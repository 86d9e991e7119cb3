Option Strict Off
Option Explicit On

Namespace NorreLio.QuataRo.Common
''' <summary>
''' The part of the typed DataSet that none of the other pieces holds: the DataSet and table
''' constructors, the tblSettings property, the row-change delegate and event class, and the
''' column properties and null checks the other pieces and clSettings read.
''' </summary>
Partial Public Class dsServSettings
    Inherits Global.System.Data.DataSet

    Private tabletblSettings As tblSettingsDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsServSettings"
        Me.tabletblSettings = New tblSettingsDataTable()
        MyBase.Tables.Add(Me.tabletblSettings)
        Me.EndInit()
    End Sub

    Public ReadOnly Property tblSettings() As tblSettingsDataTable
        Get
            Return Me.tabletblSettings
        End Get
    End Property

    Public Delegate Sub tblSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSettingsRowChangeEvent)

    Public Class tblSettingsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tblSettingsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tblSettingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tblSettingsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class tblSettingsDataTable

        ''' <summary>
        ''' A column left out of the file reads as its default, so a fresh store loads without
        ''' conversion errors and within the ranges the settings form accepts: times and dates
        ''' 1 January 2000, time-outs 120 seconds, other numbers 1, flags False. ERTimeDelay, ERTimeOut
        ''' and PromtekMailAuth are text columns read as a number and a flag. InstanceName stays null:
        ''' a row without it holds settings but no server.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblSettings"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
            For Each dcColumn As Global.System.Data.DataColumn In Me.Columns
                Dim blnTimeOut As Boolean = dcColumn.ColumnName.EndsWith("TimeOut", StringComparison.OrdinalIgnoreCase)
                If dcColumn Is Me.columnInstanceName Then Continue For
                If dcColumn Is Me.columnERTimeDelay OrElse dcColumn Is Me.columnERTimeOut Then
                    dcColumn.DefaultValue = If(blnTimeOut, "120", "1")
                ElseIf dcColumn Is Me.columnPromtekMailAuth Then
                    dcColumn.DefaultValue = "False"
                ElseIf dcColumn.DataType Is GetType(String) Then
                    dcColumn.DefaultValue = ""
                ElseIf dcColumn.DataType Is GetType(Date) Then
                    dcColumn.DefaultValue = New Date(2000, 1, 1)
                ElseIf dcColumn.DataType Is GetType(Boolean) Then
                    dcColumn.DefaultValue = False
                Else
                    dcColumn.DefaultValue = Global.System.Convert.ChangeType(If(blnTimeOut, 120, 1), dcColumn.DataType)
                End If
            Next
            Me.columnPortNumber.DefaultValue = 1433
        End Sub

        Public ReadOnly Property AESEncryptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAESEncryption
            End Get
        End Property

        Public ReadOnly Property ZipFilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipFiles
            End Get
        End Property

        Public ReadOnly Property ZipPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipPassword
            End Get
        End Property

        Public ReadOnly Property ZipEncryptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipEncryption
            End Get
        End Property

        Public ReadOnly Property InstanceNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInstanceName
            End Get
        End Property

        Public ReadOnly Property PortNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortNumber
            End Get
        End Property

        Public ReadOnly Property LastBackupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastBackup
            End Get
        End Property

        Public ReadOnly Property LastBackupRemoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastBackupRemote
            End Get
        End Property

        Public ReadOnly Property EveryNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEveryNumber
            End Get
        End Property

        Public ReadOnly Property EveryHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEveryHours
            End Get
        End Property

        Public ReadOnly Property OncePerDayTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOncePerDayTime
            End Get
        End Property

        Public ReadOnly Property OncePerDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOncePerDay
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property

        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property

        Public ReadOnly Property LocalBakOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalBakOn
            End Get
        End Property

        Public ReadOnly Property BackupLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBackupLocation
            End Get
        End Property

        Public ReadOnly Property RemoveDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoveDays
            End Get
        End Property

        Public ReadOnly Property RemoveOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoveOn
            End Get
        End Property

        Public ReadOnly Property RemoteBakOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoteBakOn
            End Get
        End Property

        Public ReadOnly Property RemoteUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoteUserName
            End Get
        End Property

        Public ReadOnly Property RemotePasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemotePassword
            End Get
        End Property

        Public ReadOnly Property RemoteBakDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoteBakDays
            End Get
        End Property

        Public ReadOnly Property RemoteBakTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoteBakTime
            End Get
        End Property

        Public ReadOnly Property RemoteBakFolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoteBakFolder
            End Get
        End Property

        Public ReadOnly Property ErrorReportOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorReportOn
            End Get
        End Property

        Public ReadOnly Property SuccessReportOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuccessReportOn
            End Get
        End Property

        Public ReadOnly Property ErrorToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorTo
            End Get
        End Property

        Public ReadOnly Property ErrorFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorFrom
            End Get
        End Property

        Public ReadOnly Property ErrorSMTPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorSMTP
            End Get
        End Property

        Public ReadOnly Property ErrorAuthenticationOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorAuthenticationOn
            End Get
        End Property

        Public ReadOnly Property ErrorSMTPUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorSMTPUser
            End Get
        End Property

        Public ReadOnly Property ErrorSMTPPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorSMTPPassword
            End Get
        End Property

        Public ReadOnly Property ECommerceOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECommerceOn
            End Get
        End Property

        Public ReadOnly Property ECommerceInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECommerceInstance
            End Get
        End Property

        Public ReadOnly Property ECommerceDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECommerceDatabase
            End Get
        End Property

        Public ReadOnly Property ECommerceTimeDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECommerceTimeDelay
            End Get
        End Property

        Public ReadOnly Property ECommerceTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECommerceTimeOut
            End Get
        End Property

        Public ReadOnly Property ImportPODOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImportPODOn
            End Get
        End Property

        Public ReadOnly Property PODInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODInstance
            End Get
        End Property

        Public ReadOnly Property PODDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODDatabase
            End Get
        End Property

        Public ReadOnly Property PODTimeDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODTimeDelay
            End Get
        End Property

        Public ReadOnly Property PODTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODTimeOut
            End Get
        End Property

    End Class
End Class
End Namespace

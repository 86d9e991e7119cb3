' Keeps one edition's user preferences and saves them as a one-row XML file under the machine-wide
' application data folder. The preferences are the last database and user name, error-report
' contact choices, and the main window's size, state and panel layout. The constructor picks the
' file from the edition value, then copies each non-null column of the first row over the field
' defaults. A missing file or any read error leaves the defaults as they are. Callers change the
' public fields and then call SaveSettings, which rewrites the whole file from every field.
Option Explicit On
Option Strict On

Namespace Ralrario.Obberen.Common.Settings
Public Class clGlobalSet

    ''' <summary>
    ''' The values are explicit and skip 2. Only these five members select a settings file; any
    ''' other value leaves FileLoc empty, and in New the resulting failure is swallowed, so the
    ''' defaults are kept.
    ''' </summary>
    Enum ObberenApplication
        Business2011 = 0
        Individual2011 = 1
        Enterprise2011 = 3
        RST2011 = 4
        SMS2011 = 5
    End Enum
    ''' <summary>
    ''' Set once in New. Both the constructor and SaveSettings switch on it, so saving writes back
    ''' to the same file that was read.
    ''' </summary>
    Private AppSettingFor As ObberenApplication
    Const Ownership As String = "Obberen Accounting (c) 2011 Contoso Software - All Rights Reserved"

    ''' <summary>
    ''' SaveSettings creates this folder when it is missing; all five file paths below point inside
    ''' it.
    ''' </summary>
    Dim FolderLocation As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\"

    ''' <summary>
    ''' Each edition has its own file, so several editions on one machine keep separate settings
    ''' that are shared by every user of that machine.
    ''' </summary>
    Dim IndividualUserSet As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\IndGlobalSet11.xml"
    Dim BusinessUserSet As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\BusGlobalSet11.xml"
    Dim EnterpriseUserSet As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\EntGlobalSet11.xml"
    Dim RSTUserSet As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\RSTGlobalSet11.xml"
    Dim SMSUserSet As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\SMSGlobalSet11.xml"

    ''' <summary>
    ''' Private, with no accessor here. It is loaded from the file and written back unchanged.
    ''' </summary>
    Private ShowOptsDoc As Boolean = False
    ''' <summary>
    ''' These initial values stay in effect when the file is missing or a column is null.
    ''' LastUpdateReminder starts as the date on which the object is built.
    ''' </summary>
    Public LastUpdateReminder As Date = Date.Today
    Public LastUsedDatabase As String = ""
    Public LastUsedUserName As String = ""
    Public ErrorSendProductKey As Boolean = False
    Public ErrorContactMe As Boolean = False
    Public ErrorContactEmail As String = ""
    Public MainHeight As Integer = 768
    Public MainWidth As Integer = 1024
    Public MainState As Integer = 0
    Public MainDisplayCriteriaAP As Integer = 0
    Public MainDisplayCriteriaAR As Integer = 0
    Public MainPanelLeftWidth As Integer = 208
    Public MainPanelRigthWidth As Integer = 253
    Public MainPanelBottomHeight As Integer = 176
    Public MainSplitContainRightDistance As Integer = 298

    ''' <summary>
    ''' Field initializers run before this body, so the path fields are already built when the
    ''' Select reads them.
    ''' </summary>
    Sub New(ByVal PalladApp As ObberenApplication)
        AppSettingFor = PalladApp
        Dim FileLoc As String = ""
        Select Case AppSettingFor
            Case ObberenApplication.Individual2011
                FileLoc = IndividualUserSet
            Case ObberenApplication.Business2011
                FileLoc = BusinessUserSet
            Case ObberenApplication.Enterprise2011
                FileLoc = EnterpriseUserSet
            Case ObberenApplication.RST2011
                FileLoc = RSTUserSet
            Case ObberenApplication.SMS2011
                FileLoc = SMSUserSet
        End Select
        ' Any exception (bad path, unreadable file, malformed XML, type mismatch) is ignored. A
        ' failure partway through the copying leaves earlier fields loaded and later ones at their
        ' defaults.
        Try
            Dim FilInfo As New System.IO.FileInfo(FileLoc)
            If FilInfo.Exists Then
                Dim dsUserSettings As New dsGlobalSet
                ' Reads the data into the typed dataset's existing schema rather than one taken
                ' from the file.
                dsUserSettings.ReadXml(FileLoc, XmlReadMode.IgnoreSchema)
                ' Only the first row is used. An empty table keeps every default.
                If dsUserSettings.tblGlobalSet.Rows.Count > 0 Then
                    Dim drUserSettings As dsGlobalSet.tblGlobalSetRow = _
                    CType(dsUserSettings.tblGlobalSet.Rows(0), dsGlobalSet.tblGlobalSetRow)
                    ' Each field is copied only when its column is non-null, so a file without a
                    ' given column keeps that field's default.
                    If drUserSettings.IsShowOptsDocNull = False Then ShowOptsDoc = drUserSettings.ShowOptsDoc
                    If drUserSettings.IsLastUpdateReminderNull = False Then LastUpdateReminder = drUserSettings.LastUpdateReminder
                    If drUserSettings.IsLastUsedDatabaseNull = False Then LastUsedDatabase = drUserSettings.LastUsedDatabase
                    If drUserSettings.IsLastUsedUserNameNull = False Then LastUsedUserName = drUserSettings.LastUsedUserName
                    If drUserSettings.IsErrorSendProdKeyNull = False Then ErrorSendProductKey = drUserSettings.ErrorSendProdKey
                    If drUserSettings.IsErrorContactMeNull = False Then ErrorContactMe = drUserSettings.ErrorContactMe
                    If drUserSettings.IsErrorEmailAddressNull = False Then ErrorContactEmail = drUserSettings.ErrorEmailAddress
                    If drUserSettings.IsMainHeightNull = False Then MainHeight = drUserSettings.MainHeight
                    If drUserSettings.IsMainWidthNull = False Then MainWidth = drUserSettings.MainWidth
                    If drUserSettings.IsMainStateNull = False Then MainState = drUserSettings.MainState
                    If drUserSettings.IsMainPanelLeftWidthNull = False Then MainPanelLeftWidth = drUserSettings.MainPanelLeftWidth
                    If drUserSettings.IsMainPanelRigthWidthNull = False Then MainPanelRigthWidth = drUserSettings.MainPanelRigthWidth
                    If drUserSettings.IsMainPanelBottomHeightNull = False Then MainPanelBottomHeight = drUserSettings.MainPanelBottomHeight
                    If drUserSettings.IsMainSplitContainRightDistanceNull = False Then MainSplitContainRightDistance = drUserSettings.MainSplitContainRightDistance
                    If drUserSettings.IsMainDisplayCriteriaAPNull = False Then MainDisplayCriteriaAP = drUserSettings.MainDisplayCriteriaAP
                    If drUserSettings.IsMainDisplayCriteriaARNull = False Then MainDisplayCriteriaAR = drUserSettings.MainDisplayCriteriaAR
                End If
            End If
        Catch ex As Exception
            'ignore any error
        End Try
    End Sub

    ''' <summary>
    ''' A new dataset is built on each call instead of reusing the loaded one, so the file always
    ''' ends up holding exactly one row.
    ''' </summary>
    Public Sub SaveSettings()
        Dim dsGlobalSet As New dsGlobalSet
        Dim drGlobalSet As dsGlobalSet.tblGlobalSetRow = dsGlobalSet.tblGlobalSet.NewtblGlobalSetRow()
        drGlobalSet.ShowOptsDoc = ShowOptsDoc
        drGlobalSet.LastUpdateReminder = LastUpdateReminder
        drGlobalSet.LastUsedDatabase = LastUsedDatabase
        drGlobalSet.LastUsedUserName = LastUsedUserName
        drGlobalSet.ErrorSendProdKey = ErrorSendProductKey
        drGlobalSet.ErrorContactMe = ErrorContactMe
        drGlobalSet.ErrorEmailAddress = ErrorContactEmail
        drGlobalSet.MainHeight = MainHeight
        drGlobalSet.MainWidth = MainWidth
        drGlobalSet.MainState = MainState
        drGlobalSet.MainPanelLeftWidth = MainPanelLeftWidth
        drGlobalSet.MainPanelRigthWidth = MainPanelRigthWidth
        drGlobalSet.MainPanelBottomHeight = MainPanelBottomHeight
        drGlobalSet.MainSplitContainRightDistance = MainSplitContainRightDistance
        drGlobalSet.MainDisplayCriteriaAP = MainDisplayCriteriaAP
        drGlobalSet.MainDisplayCriteriaAR = MainDisplayCriteriaAR
        ' The row only becomes part of the table once it is added. Without this line, WriteXml
        ' would write no settings.
        dsGlobalSet.tblGlobalSet.AddtblGlobalSetRow(drGlobalSet)

        Dim FileLoc As String = ""
        Select Case AppSettingFor
            Case ObberenApplication.Individual2011
                FileLoc = IndividualUserSet
            Case ObberenApplication.Business2011
                FileLoc = BusinessUserSet
            Case ObberenApplication.Enterprise2011
                FileLoc = EnterpriseUserSet
            Case ObberenApplication.RST2011
                FileLoc = RSTUserSet
            Case ObberenApplication.SMS2011
                FileLoc = SMSUserSet
        End Select
        ' WriteXml cannot create missing folders. Unlike the constructor, nothing here is inside a
        ' Try, so I/O errors reach the caller.
        If System.IO.Directory.Exists(FolderLocation) = False Then
            System.IO.Directory.CreateDirectory(FolderLocation)
        End If
        ' Replaces the whole file. IgnoreSchema writes data only, which matches how New reads it
        ' back.
        dsGlobalSet.WriteXml(FileLoc, XmlWriteMode.IgnoreSchema)
    End Sub

End Class
End Namespace

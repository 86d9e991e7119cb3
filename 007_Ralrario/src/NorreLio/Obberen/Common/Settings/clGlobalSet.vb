' Loads and saves per-user window sizes, grid column widths, login and enquiry options for one of
' two application editions, and stores dashboard layouts as separate raw files. The constructor
' picks an XML file under the roaming application data folder by edition and copies its first row
' into the public fields. A field keeps its default where its column is null, or where the file is
' missing or unreadable. SaveSettings writes every field back as one row to the same file. The two
' dashboard methods map a dashboard name to a fixed file and copy bytes between it and a
' MemoryStream.
Imports System.IO

Namespace NorreLio.Obberen.Common.Settings
' Global settings of various form positions and options
Public Class clGlobalSet

	''' <summary>
	''' Only these two values select a settings file in New and SaveSettings; any other value leaves
	''' the path empty.
	''' </summary>
	Public Enum ObberenApplication
		Business2023 = 0
		Enterprise2023 = 3
	End Enum

	''' <summary>
	''' Set once in New and read again by SaveSettings, so a saved file is read back only by an
	''' instance built for the same edition.
	''' </summary>
	Private AppSettingFor As ObberenApplication
	Private Const Ownership As String = "Obberen Accounting (c) 2023 NorreLio - All Rights Reserved"

	''' <summary>
	''' Ends with a backslash so the file paths below share it; only the save methods create this
	''' folder, New never does.
	''' </summary>
	Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"
	''' <summary>
	''' Each edition keeps its own file, so settings saved by one are never loaded by the other.
	''' </summary>
	Private BusinessUserSet As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusGlobalSet23.xml"
	Private EnterpriseUserSet As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntGlobalSet23.xml"

	''' <summary>
	''' One file per dashboard name; SaveDashbordLayout and LoadDashboardLayout map the same six
	''' names to these paths.
	''' </summary>
	Private DashboardHome As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardHome.xml"
	Private DashboardInventory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardInventory.xml"
	Private DashboardWarehouse As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardWarehouse.xml"
	Private DashboardBusiness As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardBusiness.xml"
	Private DashboardAccountsPayable As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardAccountsPayable.xml"
	Private DashboardAccountsReceivable As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\DashboardAccountsReceivable.xml"

	' Options.Display
	Private ShowOptsDoc As Boolean = False
	''' <summary>
	''' Today gives the date of construction with no time part, used when the file has no value.
	''' </summary>
	Public LastUpdateReminder As Date = Today

	' Login
	Public LastUsedDatabase As String = ""
	Public LastUsedUserName As String = ""

	' ErrorSend
	Public ErrorSendProductKey As Boolean = False
	Public ErrorContactMe As Boolean = False
	Public ErrorContactEmail As String = ""

	' Main
	Public MainHeight As Integer = 768
	Public MainWidth As Integer = 1024
	Public MainState As Integer = 0
	Public MainDisplayCriteriaAP As Integer = 0
	Public MainDisplayCriteriaAR As Integer = 0
	Public MainPanelLeftWidth As Integer = 208
	Public MainPanelRigthWidth As Integer = 253
	Public MainPanelBottomHeight As Integer = 176
	Public MainSplitContainRightDistance As Integer = 298

	' POS
	Public POSHeight As Integer = 839
	Public POSWidth As Integer = 1227
	Public POSPanel3Width As Integer = 377
	Public POSPanel2Height As Integer = 292
	Public POSNumberWidth As Integer = 95
	Public POSDescriptionWidth As Integer = 200
	Public POSQtyWidth As Integer = 44
	Public POSDiscountWidth As Integer = 47
	Public POSTaxWidth As Integer = 59
	Public POSAmountWidth As Integer = 100
	Public POSPriceWidth As Integer = 80
	Public POSState As Integer = 0

	' Enquiries
	Public AREnquiriesTimeFrame As String = "Today"
	''' <summary>
	''' Until overwritten from the file, both ends of the range are the moment the instance was
	''' built, including time of day.
	''' </summary>
	Public AREnquiriesDateFrom As Date = Date.Now
	Public AREnquiriesDateToo As Date = Date.Now
	Public AREnquiriesSOSelection As String = "Open Orders Only"
	Public AREnquiriesSQSelection As String = "Open Quotes Only"

	Public APEnquiriesTimeFrame As String = "Today"
	Public APEnquiriesDateFrom As Date = Date.Now
	Public APEnquiriesDateTo As Date = Date.Now
	Public APEnquiriesPOSelection As String = "Open Orders Only"
	Public APEnquiriesPRSelection As String = "Open Quotes Only"

	' Inventory Enquiries
	Public InvEnquiriesTimeFrame As String = "Today"
	Public InvEnquiriesDateFrom As Date = Date.Now
	Public InvEnquiriesDateTo As Date = Date.Now
	Public InvEnquiriesSelection As String = "Open Orders Only"

	''' <summary>
	''' Every public field already holds its default before this runs, so the body only overwrites
	''' values that the file actually supplies.
	''' </summary>
	Public Sub New(ByVal PalladApp As ObberenApplication)
		' Save against application
		Me.AppSettingFor = PalladApp
		Dim GlobalFileName As String = ""
		Select Case AppSettingFor
			Case ObberenApplication.Business2023
				GlobalFileName = BusinessUserSet
			Case ObberenApplication.Enterprise2023
				GlobalFileName = EnterpriseUserSet
		End Select

		' Any failure here, such as malformed XML or a value of the wrong type, is swallowed.
		' Fields assigned before the failure keep the file's values and the rest keep their
		' defaults, so a load can be partial.
		Try
			' If the file exists then read the information from it
			If New FileInfo(GlobalFileName).Exists Then
				Dim ds As New dsGlobalSet
				' IgnoreSchema reads the data into the typed dataset's existing columns and
				' discards elements that match none of them, so a file with extra or missing
				' columns still loads.
				ds.ReadXml(GlobalFileName, XmlReadMode.IgnoreSchema)
				' Only the first row is used; an empty table keeps all defaults.
				If ds.tblGlobalSet.Rows.Count > 0 Then
					' Each Is...Null test below is needed because a typed row's property getter
					' throws on a DBNull column. Testing first lets a column absent from an older
					' file fall back to the field's default.
					Dim dr As dsGlobalSet.tblGlobalSetRow = ds.tblGlobalSet.Rows(0)

					'Options.Display
					If dr.IsShowOptsDocNull = False Then ShowOptsDoc = dr.ShowOptsDoc
					If dr.IsLastUpdateReminderNull = False Then LastUpdateReminder = dr.LastUpdateReminder

					' Last used database
					If dr.IsLastUsedDatabaseNull = False Then LastUsedDatabase = dr.LastUsedDatabase

					' Last user name
					If dr.IsLastUsedUserNameNull = False Then LastUsedUserName = dr.LastUsedUserName

					' ErrorSend Options
					If Not dr.IsErrorSendProdKeyNull Then ErrorSendProductKey = dr.ErrorSendProdKey
					If Not dr.IsErrorContactMeNull Then ErrorContactMe = dr.ErrorContactMe
					If Not dr.IsErrorEmailAddressNull Then ErrorContactEmail = dr.ErrorEmailAddress

					' Main
					If dr.IsMainHeightNull = False Then MainHeight = dr.MainHeight
					If dr.IsMainWidthNull = False Then MainWidth = dr.MainWidth
					If dr.IsMainStateNull = False Then MainState = dr.MainState
          If dr.IsMainPanelLeftWidthNull = False Then MainPanelLeftWidth = dr.MainPanelLeftWidth
          If dr.IsMainPanelRigthWidthNull = False Then MainPanelRigthWidth = dr.MainPanelRigthWidth
          If dr.IsMainPanelBottomHeightNull = False Then MainPanelBottomHeight = dr.MainPanelBottomHeight
          If dr.IsMainSplitContainRightDistanceNull = False Then MainSplitContainRightDistance = dr.MainSplitContainRightDistance

					If dr.IsMainDisplayCriteriaAPNull = False Then MainDisplayCriteriaAP = dr.MainDisplayCriteriaAP
					If dr.IsMainDisplayCriteriaARNull = False Then MainDisplayCriteriaAR = dr.MainDisplayCriteriaAR

					' POS
					If dr.IsPOSStateNull = False Then POSState = dr.POSState
					If dr.IsPOSHeightNull = False Then POSHeight = dr.POSHeight
					If dr.IsPOSWidthNull = False Then POSWidth = dr.POSWidth
					If dr.IsPOSPanel2HeightNull = False Then POSPanel2Height = dr.POSPanel2Height
					If dr.IsPOSPanel3WidthNull = False Then POSPanel3Width = dr.POSPanel3Width
					If dr.IsPOSNumberWidthNull = False Then POSNumberWidth = dr.POSNumberWidth
					If dr.IsPOSDescriptionWidthNull = False Then POSDescriptionWidth = dr.POSDescriptionWidth
					If dr.IsPOSQtyWidthNull = False Then POSQtyWidth = dr.POSQtyWidth
					If dr.IsPOSPriceWidthNull = False Then POSPriceWidth = dr.POSPriceWidth
					If dr.IsPOSDiscountWidthNull = False Then POSDiscountWidth = dr.POSDiscountWidth
					If dr.IsPOSTaxWidthNull = False Then POSTaxWidth = dr.POSTaxWidth
					If dr.IsPOSAmountWidthNull = False Then POSAmountWidth = dr.POSAmountWidth

					' Enquiries
					If dr.IsAREnquiriesTimeFrameNull = False Then AREnquiriesTimeFrame = dr.AREnquiriesTimeFrame
					If dr.IsAREnquiriesDateFromNull = False Then AREnquiriesDateFrom = dr.AREnquiriesDateFrom
					If dr.IsAREnquiriesDateTooNull = False Then AREnquiriesDateToo = dr.AREnquiriesDateToo
					If dr.IsAREnquiriesSOSelectionNull = False Then AREnquiriesSOSelection = dr.AREnquiriesSOSelection
					If dr.IsAREnquiriesSQSelectionNull = False Then AREnquiriesSQSelection = dr.AREnquiriesSQSelection

					If dr.IsAPEnquiriesTimeFrameNull = False Then APEnquiriesTimeFrame = dr.APEnquiriesTimeFrame
					If dr.IsAPEnquiriesDateFromNull = False Then APEnquiriesDateFrom = dr.APEnquiriesDateFrom
					If dr.IsAPEnquiriesDateToNull = False Then APEnquiriesDateTo = dr.APEnquiriesDateTo
					If dr.IsAPEnquiriesPOSelectionNull = False Then APEnquiriesPOSelection = dr.APEnquiriesPOSelection
					If dr.IsAPEnquiriesPRSelectionNull = False Then APEnquiriesPRSelection = dr.APEnquiriesPRSelection

					If dr.IsInvEnquiriesTimeFrameNull = False Then InvEnquiriesTimeFrame = dr.InvEnquiriesTimeFrame
					If dr.IsInvEnquiriesDateFromNull = False Then InvEnquiriesDateFrom = dr.InvEnquiriesDateFrom
					If dr.IsInvEnquiriesDateToNull = False Then InvEnquiriesDateTo = dr.InvEnquiriesDateTo
					If dr.IsInvEnquiriesSelectionNull = False Then InvEnquiriesSelection = dr.InvEnquiriesSelection
				End If
			End If
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Builds a fresh dataset holding a single row, so the file is replaced rather than merged.
	''' Because every field is assigned, a saved file has no null columns, and the next load takes
	''' every value from it.
	''' </summary>
	Public Sub SaveSettings()
		Dim ds As New dsGlobalSet
		Dim dr As dsGlobalSet.tblGlobalSetRow = ds.tblGlobalSet.NewtblGlobalSetRow

		' Options.Display
		dr.ShowOptsDoc = ShowOptsDoc
		dr.LastUpdateReminder = LastUpdateReminder

		' Last used database
		dr.LastUsedDatabase = LastUsedDatabase

		' Last user name
		dr.LastUsedUserName = LastUsedUserName

		' ErrorSend Options
		dr.ErrorSendProdKey = ErrorSendProductKey
		dr.ErrorContactMe = ErrorContactMe
		dr.ErrorEmailAddress = ErrorContactEmail

		' Main
		dr.MainHeight = MainHeight
		dr.MainWidth = MainWidth
		dr.MainState = MainState

		dr.MainPanelLeftWidth = MainPanelLeftWidth
		dr.MainPanelRigthWidth = MainPanelRigthWidth
		dr.MainPanelBottomHeight = MainPanelBottomHeight
		dr.MainSplitContainRightDistance = MainSplitContainRightDistance

		dr.MainDisplayCriteriaAP = MainDisplayCriteriaAP
		dr.MainDisplayCriteriaAR = MainDisplayCriteriaAR

		' POS
		dr.POSState = POSState
		dr.POSHeight = POSHeight
		dr.POSWidth = POSWidth

		dr.POSPanel2Height = POSPanel2Height
		dr.POSPanel3Width = POSPanel3Width

		dr.POSNumberWidth = POSNumberWidth
		dr.POSDescriptionWidth = POSDescriptionWidth
		dr.POSDiscountWidth = POSDiscountWidth
		dr.POSQtyWidth = POSQtyWidth
		dr.POSPriceWidth = POSPriceWidth
		dr.POSDiscountWidth = POSDiscountWidth
		dr.POSTaxWidth = POSTaxWidth
		dr.POSAmountWidth = POSAmountWidth

		' AccountsReceivable Enquiries
		dr.AREnquiriesTimeFrame = AREnquiriesTimeFrame
		dr.AREnquiriesDateFrom = AREnquiriesDateFrom
		dr.AREnquiriesDateToo = AREnquiriesDateToo
		dr.AREnquiriesSOSelection = AREnquiriesSOSelection
		dr.AREnquiriesSQSelection = AREnquiriesSQSelection

		' AccountsPayable Enquiries
		dr.APEnquiriesTimeFrame = APEnquiriesTimeFrame
		dr.APEnquiriesDateFrom = APEnquiriesDateFrom
		dr.APEnquiriesDateTo = APEnquiriesDateTo
		dr.APEnquiriesPOSelection = APEnquiriesPOSelection
		dr.APEnquiriesPRSelection = APEnquiriesPRSelection

		' Inventory Enquiries
		dr.InvEnquiriesTimeFrame = InvEnquiriesTimeFrame
		dr.InvEnquiriesDateFrom = InvEnquiriesDateFrom
		dr.InvEnquiriesDateTo = InvEnquiriesDateTo
		dr.InvEnquiriesSelection = InvEnquiriesSelection

		' The row must be added to the table before writing, or WriteXml would emit an empty table
		' and the next load would keep all defaults.
		ds.tblGlobalSet.AddtblGlobalSetRow(dr)

		Dim GlobalSetFilePath As String = ""

		' Save according to application
		Select Case AppSettingFor
			Case ObberenApplication.Business2023
				GlobalSetFilePath = BusinessUserSet
			Case ObberenApplication.Enterprise2023
				GlobalSetFilePath = EnterpriseUserSet
		End Select

		' The folder is created here because WriteXml does not create missing directories;
		' exceptions from writing are not caught and reach the caller.
		If (Directory.Exists(FolderLocation) = False) Then Directory.CreateDirectory(FolderLocation)

		' Data is written without a schema; the constructor reads it back against the typed
		' dataset's own schema.
		ds.WriteXml(GlobalSetFilePath, XmlWriteMode.IgnoreSchema)
	End Sub

	''' <summary>
	''' FileMode.Create replaces any existing layout file. MemoryStream.WriteTo copies the stream's
	''' entire contents whatever its current Position, so the caller need not rewind Layout. A name
	''' outside the six cases leaves FileName empty and the FileStream constructor throws to the
	''' caller.
	''' </summary>
	Public Sub SaveDashbordLayout(Dashboard As String, Layout As MemoryStream)
		If (Directory.Exists(FolderLocation) = False) Then
			Directory.CreateDirectory(FolderLocation)
		End If

		Dim FileName As String = ""
		Select Case Dashboard
			Case "Home"
				FileName = DashboardHome
			Case "Inventory"
				FileName = DashboardInventory
			Case "Warehouse"
				FileName = DashboardWarehouse
			Case "Business"
				FileName = DashboardBusiness
			Case "AccountsPayable"
				FileName = DashboardAccountsPayable
			Case "AccountsReceivable"
				FileName = DashboardAccountsReceivable
		End Select
		Using MyFile As FileStream = New FileStream(FileName, FileMode.Create)
			Layout.WriteTo(MyFile)
			MyFile.Flush()
			MyFile.Close()
		End Using
	End Sub

	''' <summary>
	''' Never throws: a missing file, an unknown name or a read error all return an empty stream, so
	''' callers should treat length zero as no saved layout.
	''' </summary>
	Public Function LoadDashboardLayout(Dashboard As String) As MemoryStream
		Dim Layout As MemoryStream = New MemoryStream
		Try
			Dim FileName As String = ""
			Select Case Dashboard
				Case "Home"
					FileName = DashboardHome
				Case "Inventory"
					FileName = DashboardInventory
				Case "Warehouse"
					FileName = DashboardWarehouse
				Case "Business"
					FileName = DashboardBusiness
				Case "AccountsPayable"
					FileName = DashboardAccountsPayable
				Case "AccountsReceivable"
					FileName = DashboardAccountsReceivable
			End Select
			Using MyFile As FileStream = File.OpenRead(FileName)
				' SetLength sizes the internal buffer so GetBuffer can be filled in place.
				' Position stays at 0, so the caller reads from the start. For a 2048-byte file
				' the buffer gets length 2048 and the Read below fills offsets 0 to 2047.
				Layout.SetLength(MyFile.Length)
				' A single Read call fills the buffer, with the file length converted to Integer
				' for the count argument.
				MyFile.Read(Layout.GetBuffer(), 0, CType(MyFile.Length, Integer))
				Layout.Flush()
				MyFile.Close()
			End Using
		Catch ex As Exception
		End Try
		' Returned open and owned by the caller; after a failure it is the empty stream created at
		' the top, possibly with a length already set.
		Return Layout
	End Function

End Class
End Namespace

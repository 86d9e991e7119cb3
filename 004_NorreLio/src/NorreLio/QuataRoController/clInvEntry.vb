' Stages the stock side of a posting (purchase, sale, adjustment or delivery advice) and writes it
' into the inventory tables inside a transaction the caller supplies. Callers first feed lines
' through Add and AddBinEntries. These validate each line, look up its item type, replace
' auto-build items with their bill-of-materials components, and file the line by sign into an
' adding or a removing list, flipping negative quantities so the list carries the direction.
' uCommitJournal must run next: per line it reads on-hand quantity, value and GL accounts, works
' out asset, expense, revenue, variance and COGS amounts, and updates tblInvExt and tblInv.
' uCommitInvTrans may only follow it, sending all four lists to a stored procedure under the
' tracking ID reserved in the constructor.
Imports PallComLibServ
Imports System.Data.SqlClient
Imports System.Reflection
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.Obberen.Common.Settings.mEnums
Namespace Global.NorreLio.QuataRoController
''' <summary>
''' Holds the lines of one posting for a single entry type and journal date. Nothing is written to
''' stock while lines are being added; the writes happen in uCommitJournal and then uCommitInvTrans,
''' and the two commit flags stop either step from running twice.
''' </summary>
Friend Class clInvEntry

    ''' <summary>
    ''' Every command built in this class is enlisted in this transaction, so all reads and updates
    ''' share one unit of work with the caller and see each other's uncommitted changes, including
    ''' the earlier lines of the same commit.
    ''' </summary>
    Private TRANS As SqlTransaction
    ''' <summary>
    ''' Fixed for the object's lifetime; decides how Add and AddBinEntries route signed quantities
    ''' between the adding and removing lists, and which tblInv summary update commit uses for each
    ''' line.
    ''' </summary>
    Private EntryType As InvEntryType
    ''' <summary>
    ''' Stamped into tblInv as the last purchase or last sale date and passed to the tracking
    ''' procedure as the journal date; the system date sent alongside it is taken separately.
    ''' </summary>
    Private dteJournalDate As Date

    ''' <summary>
    ''' Lines that lower stock: positive sales and delivery-advice lines, negative purchases and
    ''' adjustments, and the components of a positively sold auto-build item. Quantities stored here
    ''' are made positive.
    ''' </summary>
    Private RemovingEntries As cl_RemovingEntries
    ''' <summary>
    ''' Lines that raise stock: positive purchases and adjustments, and sales or delivery-advice
    ''' lines entered with a negative quantity, stored with the quantity flipped to positive.
    ''' </summary>
    Private AddingEntries As cl_AddingEntries
    ''' <summary>
    ''' Bin-level counterpart of the removing list, filled only by AddBinEntries and shipped to the
    ''' tracking procedure as its own table parameter.
    ''' </summary>
    Private RemovingBinEntries As cl_RemovingBinEntries
    ''' <summary>
    ''' Bin-level counterpart of the adding list, filled only by AddBinEntries.
    ''' </summary>
    Private AddingBinEntries As cl_AddingBinEntries

    ''' <summary>
    ''' Set at the very end of uCommitJournal. While False, uCommitInvTrans refuses to run; once
    ''' True, a second uCommitJournal throws.
    ''' </summary>
    Private m_JournalCommitted As Boolean = False
    ''' <summary>
    ''' Guards uCommitInvTrans against being called a second time for the same set of lines.
    ''' </summary>
    Private m_InvTransCommitted As Boolean = False
    Private m_InvTrackID As Long = 0
    ''' <summary>
    ''' Replaced from tblCoOpts.bitNegInv in the constructor. When False, a removal that would take
    ''' on-hand below zero throws NoNegativeInventoryException unless the caller passes
    ''' blnIgnoreNegInv to uCommitJournal.
    ''' </summary>
    Private blnAllowNegInv As Boolean = True
    ''' <summary>
    ''' From tblCoOpts.bitNegInvMovingAvg. When True, the guard against stock whose value is already
    ''' negative is skipped, existing negative stock is costed at its own average, and commit takes
    ''' separate branches for lines that cross or stay below zero.
    ''' </summary>
    Private blnNegInvMovingAvg As Boolean = False
    Private cn As New SqlConnection
    ''' <summary>
    ''' When True, Add folds additional cost into the specified value instead of a variance, commit
    ''' reads revenue and expense accounts straight from the account set, and many branches put the
    ''' counter-entry in AmountExp or AmountRevenue instead of AmountVariance.
    ''' </summary>
    Private PL_NonIntegratedStock As Boolean = False

#Region "Set Up Code"

    ''' <summary>
    ''' The numeric values matter beyond this class: uCommitInvTrans passes the current entry type
    ''' and each member's value to the stored procedure as plain numbers.
    ''' </summary>
    Friend Enum InvEntryType
        Purchases = 0
        Sales = 1
        Adjustments = 2
        SalesDeliveryAdvice = 3
    End Enum

    ''' <summary>
    ''' Typed wrapper over CollectionBase for stock-lowering lines. Add appends, so index order is
    ''' call order, and the default indexer casts the stored object back to the line type.
    ''' </summary>
    Private Class cl_RemovingEntries
        Inherits CollectionBase

        Friend Sub Add(ByVal EntryObject As clInvEntryLine)
            InnerList.Add(EntryObject)
        End Sub

        Default Friend ReadOnly Property Entry(ByVal Index As Integer) As clInvEntryLine
            Get
                Return CType(InnerList(Index), clInvEntryLine)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same typed wrapper for stock-raising lines; the class-level Entries indexer exposes these
    ''' ahead of the removing lines.
    ''' </summary>
    Private Class cl_AddingEntries
        Inherits CollectionBase

        Friend Sub Add(ByVal EntryObject As clInvEntryLine)
            InnerList.Add(EntryObject)
        End Sub

        Default Friend ReadOnly Property Entry(ByVal Index As Integer) As clInvEntryLine
            Get
                Return CType(InnerList(Index), clInvEntryLine)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed wrapper for bin lines that lower stock, filled by AddBinEntries.
    ''' </summary>
    Private Class cl_RemovingBinEntries
        Inherits CollectionBase

        Friend Sub Add(ByVal EntryObject As clInvBinLine)
            InnerList.Add(EntryObject)
        End Sub

        Default Friend ReadOnly Property Entry(ByVal Index As Integer) As clInvBinLine
            Get
                Return CType(InnerList(Index), clInvBinLine)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed wrapper for bin lines that raise stock, filled by AddBinEntries.
    ''' </summary>
    Private Class cl_AddingBinEntries
        Inherits CollectionBase

        Friend Sub Add(ByVal EntryObject As clInvBinLine)
            InnerList.Add(EntryObject)
        End Sub

        Default Friend ReadOnly Property Entry(ByVal Index As Integer) As clInvBinLine
            Get
                Return CType(InnerList(Index), clInvBinLine)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Needs an open connection with a live transaction on it, because three queries run straight
    ''' away on that transaction: the next tracking ID and the two negative-inventory switches from
    ''' tblCoOpts. The four line lists start empty here.
    ''' </summary>
    Friend Sub New(ByRef ActiveTrans As SqlTransaction, ByVal CurrentEntryType As InvEntryType, ByVal JournalDate As Date, ByVal connection As SqlConnection, ByVal blnNonIntegratedStock As Boolean)
        cn = connection
        PL_NonIntegratedStock = blnNonIntegratedStock
        TRANS = ActiveTrans
        EntryType = CurrentEntryType
        RemovingEntries = New cl_RemovingEntries
        AddingEntries = New cl_AddingEntries
        RemovingBinEntries = New cl_RemovingBinEntries
        AddingBinEntries = New cl_AddingBinEntries
        'SET JOURNAL DATE
        dteJournalDate = JournalDate
        'Get Track ID
        Dim CmdNextTrackID As New SqlCommand("SELECT ISNULL(MAX(lngInvTrackID),0) + 1 FROM tblInvTracking", cn, TRANS)
        ' MAX + 1 is taken inside the caller's transaction; with no tracking rows at all ISNULL
        ' turns the result into 1. The number is held in memory and used by uCommitInvTrans.
        m_InvTrackID = CmdNextTrackID.ExecuteScalar
        'Check if negative inventory is allowed
        Dim AllowNegInv As New SqlCommand("SELECT bitNegInv FROM tblCoOpts", cn, TRANS)
        ' ExecuteScalar returns the first column of the first row, so if tblCoOpts held several
        ' rows only the first one would count.
        blnAllowNegInv = AllowNegInv.ExecuteScalar

        Dim NegInvMovingAvg As New SqlCommand("SELECT bitNegInvMovingAvg FROM tblCoOpts", cn, TRANS)
        ' Read as a separate switch from bitNegInv; commit checks the two independently, so either
        ' can be on without the other.
        blnNegInvMovingAvg = NegInvMovingAvg.ExecuteScalar
    End Sub

#End Region

#Region "Entry Accumulation Code"

    ''' <summary>
    ''' Validates one document line, enriches it with the item's type, auto-build flags and revenue
    ''' account, and files it in the adding or removing list according to the entry type and the
    ''' sign of Quantity. Bad input throws ArgumentException or one of the inventory exceptions;
    ''' lines added by earlier calls stay in place.
    ''' </summary>
    Friend Sub Add(ByVal PartNumber As String, ByVal Location As String, ByVal Quantity As Decimal, ByVal LineNumber As Integer, Optional ByVal SpecifyValue As Boolean = False, Optional ByVal SpecifiedValueWithoutTax As Decimal = 0.0D, Optional ByVal PurchTransBuyUnitCost As Decimal = 0.0D, Optional ByVal SellingPriceWithoutTax As Decimal = 0.0D, Optional ByVal DiscountTax As Boolean = False, Optional ByVal StandardCost As Decimal = 0, Optional ByVal LastReceivedCost As Decimal = 0, Optional ByVal HasPriceChanged As Boolean = False, Optional ByVal AdditionalCost As Decimal = 0, Optional ByVal ZeroStockValue As Boolean = False, Optional ByVal ReversingDA As Boolean = False, Optional ByVal StockReturn As Boolean = False)
        'OPERATION SPECIFIC
        If Len(PartNumber) = 0 Then
            ' Nothing and the empty string both have Len 0, so either is rejected before any
            ' database work is done.
            Throw New ArgumentException("Inventory Controller expected Item Number which was not provided.")
        End If
        If Len(Location) = 0 Then
            Throw New ArgumentException("Inventory Controller expected Inventory Location which was not provided.")
        End If
        If Quantity = 0 Then
            ' Zero quantity is refused; this also keeps the SpecifiedValue / Qty divisions in
            ' uCommitJournal from dividing by zero.
            Throw New ArgumentException("Inventory Controller can't process lines with zero quantity.")
        End If
        If LineNumber <= 0 Then
            ' Line numbers must be positive; they are copied into LineNo and MainLineNo and are
            ' how ReturnCOGS and ReturnDACOGS find a line again.
            Throw New ArgumentException("Inventory Controller can't process lines with line number less than or equal to zero.")
        End If

        If SpecifyValue = True Then
            If EntryType = InvEntryType.Sales Then
                ' Sales lines cannot carry a specified value, while delivery-advice, purchase and
                ' adjustment lines can.
                Throw New ArgumentException("Inventory Controller Error: Sales module cannot specify value.")
            End If
            ' A specified value must share the quantity's sign, with zero allowed either way,
            ' because when a negative line is filed the quantity and the specified value are
            ' flipped together.
            If Quantity > 0 And SpecifiedValueWithoutTax < 0 Then
                Throw New ArgumentException("Inventory Controller can't process lines with value less than zero and qty greater than zero.")
            End If
            If Quantity < 0 And SpecifiedValueWithoutTax > 0 Then
                Throw New ArgumentException("Inventory Controller can't process lines with value greater than zero and qty less than zero.")
            End If
        End If

        ' Selling price follows the same sign rule: qty −2 with price 30 is rejected, qty −2 with
        ' price −30 is accepted and later flipped to qty 2 at price 30.
        If Quantity > 0 And SellingPriceWithoutTax < 0 Then
            Throw New ArgumentException("Inventory Controller can't process lines with selling price less than zero and qty greater than zero.")
        End If

        If Quantity < 0 And SellingPriceWithoutTax > 0 Then
            Throw New ArgumentException("Inventory Controller can't process lines with selling price greater than zero and qty less than zero.")
        End If

        ' A non-zero selling price is accepted only for Sales and SalesDeliveryAdvice; purchases
        ' and adjustments must pass 0.
        If SellingPriceWithoutTax <> 0 And EntryType <> InvEntryType.Sales And EntryType <> InvEntryType.SalesDeliveryAdvice Then
            Throw New ArgumentException("Inventory Controller can't process lines with selling price in non-sales transaction.")
        End If

        'SET UP ENTRY LINE
        Dim EntryLine As New clInvEntryLine
        'GENERAL SPECIFICS
        EntryLine.PartNumber = PartNumber
        EntryLine.Location = Location
        EntryLine.Qty = Quantity
        EntryLine.LineNo = LineNumber
        EntryLine.SpecifyValue = SpecifyValue
        ' The specified value is rounded to cents here, before the variance arithmetic below,
        ' while buy unit cost and selling price are stored exactly as given.
        EntryLine.SpecifiedValue = Math.Round(SpecifiedValueWithoutTax, 2)
        EntryLine.BuyUnitCost = PurchTransBuyUnitCost
        EntryLine.SellingPrice = SellingPriceWithoutTax
        EntryLine.DiscountTax = DiscountTax
        EntryLine.StandardCost = StandardCost
        EntryLine.LastReceivedCost = LastReceivedCost
        EntryLine.ZeroStockValue = ZeroStockValue
        ' Marks a delivery-advice reversal; in the standard branch of commit it lets a sales-type
        ' addition that leaves stock at or below zero still post expense and COGS.
        EntryLine.ReversingDeliveryAdvice = ReversingDA

        EntryLine.ReturnStock = StockReturn

        ' MainLineNo starts equal to LineNo; components produced by an auto-build expansion copy
        ' the parent's line number into both fields.
        EntryLine.MainLineNo = LineNumber

        'CALCULATE EXTRA COST
        If HasPriceChanged Then
            ' With a changed price, variance = qty × buy unit cost − specified value. E.g. 10 ×
            ' 4.50 − 40.00 = 5.00, stored as a 5.00 debit; with a specified value of 50.00 the
            ' −5.00 becomes a 5.00 credit. A zero result is stored as a zero credit.
            Dim EntryAmount As Decimal = (Quantity * PurchTransBuyUnitCost) - EntryLine.SpecifiedValue
            EntryLine.AmountVariance = Math.Abs(EntryAmount)
            EntryLine.AmountVarianceIsCredit = IIf(EntryAmount > 0, False, True)
        ElseIf AdditionalCost > 0 Then
            ' Additional cost is looked at only when the price did not change. E.g. additional
            ' cost 12.00 against a specified value of 10.00 gives 2.00; a zero difference posts
            ' nothing.
            Dim EntryAmount As Decimal = AdditionalCost - EntryLine.SpecifiedValue
            If EntryAmount <> 0 Then
                If PL_NonIntegratedStock Then
                    'just pass the additional cost to specified value instead of creating variance because variance can't be cleared in non integrated
                    EntryLine.SpecifiedValue = AdditionalCost
                Else
                    ' In integrated mode the 2.00 of the example becomes a 2.00 debit variance; a
                    ' negative difference becomes a credit of its size.
                    EntryLine.AmountVariance = Math.Abs(EntryAmount)
                    EntryLine.AmountVarianceIsCredit = IIf(EntryAmount > 0, False, True)
                End If
            End If
        End If

        'OBTAIN EXTRA INFORMATION, IF VALID, AND ADD TO COLLECTION

        'Type of item retrieval
        Dim GetInfo As New SqlClient.SqlCommand("SELECT intType, bitAutoBuild, ISNULL(intGLRevenue,0), bitAutoBuildSameLoc FROM fnTblInvForLocJoin() tblInv LEFT JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInv.strLocName = tblInvExt.strLocName LEFT JOIN tblAccountSets ON  tblInvExt.strAcctSet = tblAccountSets.strAcctSet WHERE tblInv.strPartNumber = @SQPartNumber AND (tblInv.strLocName = @SQstrLocName OR tblInv.strLocName IS NULL)", cn, TRANS)
        ' Reads type, auto-build flags and the account set's revenue account for the part at this
        ' location. The OR ... IS NULL lets a row from fnTblInvForLocJoin with no location name
        ' match as well, and only the first returned row is used.
        GetInfo.Parameters.AddWithValue("@SQPartNumber", EntryLine.PartNumber)
        GetInfo.Parameters.AddWithValue("@SQstrLocName", EntryLine.Location)
        Using ItemReader As SqlClient.SqlDataReader = GetInfo.ExecuteReader
            If Not ItemReader.HasRows Then
                ' An unknown part throws here, before the line reaches either list.
                Throw New InventoryNotFoundException("Part: " & EntryLine.PartNumber)
            Else
                ItemReader.Read()
                EntryLine.Type = CType(ItemReader(0), PL_InvItemType)
                ' Auto-build flags are honoured only for stock items; other types are forced to
                ' False, so they are filed as single lines without a bill-of-materials expansion.
                If EntryLine.Type = PL_InvItemType.Item Then
                    EntryLine.AutoBuild = ItemReader(1)
                    EntryLine.AutoBuildSameLoc = ItemReader(3)
                Else
                    EntryLine.AutoBuild = False
                    EntryLine.AutoBuildSameLoc = False
                End If
                ' Revenue account from the account set, or 0 when the LEFT JOINs find none. In
                ' integrated mode commit keeps this value for items unless it is blank.
                EntryLine.RevenueAccount = ItemReader(2)
                ItemReader.Close()
            End If
        End Using
        Select Case EntryLine.Type

            ' Only these four item types are accepted; any other intType value aborts the line.
            Case PL_InvItemType.Item, PL_InvItemType.Service, PL_InvItemType.Labor, PL_InvItemType.Buyout
                'Types allowed
            Case Else
                Throw New ArgumentException("An unknown item type was passed into the inventory transaction.")
        End Select


        ' Routing: for Sales and SalesDeliveryAdvice a negative quantity is a return and goes to
        ' the adding list, a positive one to the removing list; for Purchases and Adjustments a
        ' negative goes to removing and a positive to adding. The stored parent quantity ends up
        ' positive in every case.
        Select Case EntryType
            Case InvEntryType.Sales, InvEntryType.SalesDeliveryAdvice
                'CHECK IF IT IS AUTOBUILD FOR NEGATIVE QUANTITY
                If Quantity < 0 Then

                    ' Quantity and selling price are flipped together so the return is stored
                    ' positive; the specified value is flipped only for delivery advice, since
                    ' Sales lines cannot carry one.
                    EntryLine.Qty = EntryLine.Qty * -1
                    EntryLine.SellingPrice = EntryLine.SellingPrice * -1
                    If EntryType = InvEntryType.SalesDeliveryAdvice Then
                        EntryLine.SpecifiedValue = EntryLine.SpecifiedValue * -1
                    End If
                    ' An auto-build item is not stocked itself: its bill-of-materials components
                    ' go into the list instead, each as its own line.
                    If EntryLine.AutoBuild Then
                        'create new instance of the entry
                        Dim colEntryLineAutoBuild As New Collection
                        Dim indexCollection As Integer = 0
                        ' blnIndex0 hands the parent's selling price to the first component read
                        ' and 0 to the rest, so the line's revenue is counted once however many
                        ' components there are.
                        Dim blnIndex0 As Boolean = True
                        ' Reads each component with its quantity per unit and its own location.
                        ' The subquery reports whether the component is inactive at the sale
                        ' location, and ISNULL(...,0) treats a missing tblInvExt row there as
                        ' active.
                        Dim GetBillOfMaterials As New SqlClient.SqlCommand("SELECT strPartItemNumber, intQtyToUse, strLocName, ISNULL((SELECT IE.bitInactive FROM tblInvExt IE WHERE IE.strPartNumber = tblInvBOM.strPartItemNumber AND IE.strLocName = @SQLocName),0) FROM tblInvBOM WHERE strPartNumber = @SQPart", cn, TRANS)
                        GetBillOfMaterials.Parameters.AddWithValue("@SQPart", EntryLine.PartNumber)
                        GetBillOfMaterials.Parameters.AddWithValue("@SQLocName", Location)
                        Using BOMReader As SqlClient.SqlDataReader = GetBillOfMaterials.ExecuteReader
                            If Not BOMReader.HasRows Then
                                ' An auto-build item with no components is an error, not an empty
                                ' expansion.
                                Throw New NoBillOfMaterialsException("Part: " & EntryLine.PartNumber)
                            Else
                                Do While BOMReader.Read()
                                    Dim LinesInProjectListAutoBuild As New clInvEntryLine
                                    LinesInProjectListAutoBuild.PartNumber = BOMReader(0)

                                    'select location for bom line
                                    If EntryLine.AutoBuildSameLoc And Not CBool(BOMReader(3)) Then
                                        ' With same-location auto-build, active components are
                                        ' drawn from the sale location; inactive ones, and items
                                        ' without that flag, use the location stored on the BOM
                                        ' row.
                                        LinesInProjectListAutoBuild.Location = Location
                                    Else
                                        LinesInProjectListAutoBuild.Location = BOMReader(2)
                                    End If

                                    ' Component quantity = per-unit quantity × the already
                                    ' positive parent quantity, rounded to 2 places. E.g. 1.5 per
                                    ' unit × 3 = 4.5; 0.333 × 2 = 0.666 becomes 0.67.
                                    LinesInProjectListAutoBuild.Qty = Math.Round(CDec(BOMReader(1)) * EntryLine.Qty, 2)
                                    LinesInProjectListAutoBuild.LineNo = EntryLine.LineNo
                                    LinesInProjectListAutoBuild.MainLineNo = EntryLine.LineNo
                                    If blnIndex0 Then
                                        LinesInProjectListAutoBuild.SellingPrice = EntryLine.SellingPrice
                                        blnIndex0 = False
                                    Else
                                        LinesInProjectListAutoBuild.SellingPrice = 0
                                    End If
                                    ' Components are gathered while the BOM reader is still open
                                    ' and typed in the loop below, where each type query opens its
                                    ' own reader on the same connection.
                                    colEntryLineAutoBuild.Add(LinesInProjectListAutoBuild)
                                Loop
                                BOMReader.Close()
                            End If
                        End Using
                        ' A VB Collection is indexed from 1, hence 1 To Count.
                        For indexCollection = 1 To colEntryLineAutoBuild.Count
                            Dim bomLine As clInvEntryLine = colEntryLineAutoBuild(indexCollection)
                            Dim BOMpartType As New SqlClient.SqlCommand("SELECT intType FROM tblInv WHERE strPartNumber = @SQPartNumber", cn, TRANS)
                            BOMpartType.Parameters.AddWithValue("@SQPartNumber", bomLine.PartNumber)
                            Using ItemReaderBOM As SqlClient.SqlDataReader = BOMpartType.ExecuteReader
                                If Not ItemReaderBOM.HasRows Then
                                    Throw New InventoryNotFoundException("Part: " & EntryLine.PartNumber)
                                Else
                                    ItemReaderBOM.Read()
                                    bomLine.Type = CType(ItemReaderBOM(0), PL_InvItemType)
                                    ItemReaderBOM.Close()
                                End If
                            End Using
                            ' Components must be stock items and inherit the parent's revenue
                            ' account; a Buyout component throws its own message and Service or
                            ' Labor components throw the service message.
                            Select Case bomLine.Type

                                Case PL_InvItemType.Item
                                    bomLine.RevenueAccount = EntryLine.RevenueAccount
                                Case PL_InvItemType.Buyout
                                    Throw New ArgumentException("Buyout Items are not allowed in bill of materials lists.")
                                Case Else
                                    Throw New ArgumentException("Service Items are not allowed in bill of materials lists.")
                            End Select
                            ' Each component is added right after its type check, so if a later
                            ' component throws, the earlier ones from the same parent are already
                            ' in AddingEntries.
                            AddingEntries.Add(bomLine)
                        Next

                    Else
                        ' A return of an item that is not auto-build goes in as the single line
                        ' built above.
                        AddingEntries.Add(EntryLine)
                    End If
                Else
                    If EntryLine.AutoBuild Then
                        'create new instance of the entry
                        Dim colEntryLineAutoBuild As New Collection
                        ' Positive sales and delivery-advice quantities lower stock; this
                        ' expansion mirrors the return case above but files the components in
                        ' RemovingEntries.
                        Dim indexCollection As Integer = 0
                        Dim blnIndex0 As Boolean = True
                        Dim GetBillOfMaterials As New SqlClient.SqlCommand("SELECT strPartItemNumber, intQtyToUse, strLocName, ISNULL((SELECT IE.bitInactive FROM tblInvExt IE WHERE IE.strPartNumber = tblInvBOM.strPartItemNumber AND IE.strLocName = @SQLocName),0) FROM tblInvBOM WHERE strPartNumber = @SQPart", cn, TRANS)
                        GetBillOfMaterials.Parameters.AddWithValue("@SQPart", EntryLine.PartNumber)
                        GetBillOfMaterials.Parameters.AddWithValue("@SQLocName", Location)
                        Using BOMReader As SqlClient.SqlDataReader = GetBillOfMaterials.ExecuteReader
                            If Not BOMReader.HasRows Then
                                Throw New NoBillOfMaterialsException("Part: " & EntryLine.PartNumber)
                            Else
                                Do While BOMReader.Read()
                                    Dim LinesInProjectListAutoBuild As New clInvEntryLine
                                    LinesInProjectListAutoBuild.PartNumber = BOMReader(0)

                                    'select location for bom line
                                    If EntryLine.AutoBuildSameLoc And Not CBool(BOMReader(3)) Then
                                        LinesInProjectListAutoBuild.Location = Location
                                    Else
                                        LinesInProjectListAutoBuild.Location = BOMReader(2)
                                    End If

                                    LinesInProjectListAutoBuild.Qty = Math.Round(CDec(BOMReader(1)) * EntryLine.Qty, 2)
                                    LinesInProjectListAutoBuild.LineNo = EntryLine.LineNo
                                    LinesInProjectListAutoBuild.MainLineNo = EntryLine.LineNo
                                    If blnIndex0 Then
                                        LinesInProjectListAutoBuild.SellingPrice = EntryLine.SellingPrice
                                        blnIndex0 = False
                                    Else
                                        LinesInProjectListAutoBuild.SellingPrice = 0
                                    End If
                                    colEntryLineAutoBuild.Add(LinesInProjectListAutoBuild)
                                Loop
                                BOMReader.Close()
                            End If
                        End Using
                        For indexCollection = 1 To colEntryLineAutoBuild.Count
                            Dim bomLine As clInvEntryLine = colEntryLineAutoBuild(indexCollection)
                            Dim BOMpartType As New SqlClient.SqlCommand("SELECT intType FROM tblInv WHERE strPartNumber = @SQPartNumber", cn, TRANS)
                            BOMpartType.Parameters.AddWithValue("@SQPartNumber", bomLine.PartNumber)
                            Using ItemReaderBOM As SqlClient.SqlDataReader = BOMpartType.ExecuteReader
                                If Not ItemReaderBOM.HasRows Then
                                    Throw New InventoryNotFoundException("Part: " & EntryLine.PartNumber)
                                Else
                                    ItemReaderBOM.Read()
                                    bomLine.Type = CType(ItemReaderBOM(0), PL_InvItemType)
                                    ItemReaderBOM.Close()
                                End If
                            End Using
                            Select Case bomLine.Type

                                Case PL_InvItemType.Item
                                    bomLine.RevenueAccount = EntryLine.RevenueAccount
                                Case PL_InvItemType.Buyout
                                    Throw New ArgumentException("Buyout Items are not allowed in bill of materials lists.")
                                Case Else
                                    Throw New ArgumentException("Service Items are not allowed in bill of materials lists.")
                            End Select
                            ' Each validated component becomes a removing line carrying the
                            ' parent's line number and revenue account.
                            RemovingEntries.Add(bomLine)
                        Next

                    Else
                        RemovingEntries.Add(EntryLine)
                    End If
                End If
            Case InvEntryType.Purchases
                ' A negative purchase is stored as a positive removal with its specified value
                ' flipped to match, e.g. qty −4 with specified value −20.00 becomes a removal of 4
                ' worth 20.00.
                If Quantity < 0 Then
                    EntryLine.Qty = EntryLine.Qty * -1
                    EntryLine.SpecifiedValue = EntryLine.SpecifiedValue * -1
                    RemovingEntries.Add(EntryLine)
                Else
                    AddingEntries.Add(EntryLine)
                End If
            Case InvEntryType.Adjustments
                ' Adjustments follow the same sign rule as purchases: negative lines become
                ' positive removals, positive lines are additions.
                If Quantity < 0 Then
                    EntryLine.Qty = EntryLine.Qty * -1
                    EntryLine.SpecifiedValue = EntryLine.SpecifiedValue * -1
                    RemovingEntries.Add(EntryLine)
                Else
                    AddingEntries.Add(EntryLine)
                End If
            Case Else
                ' Reached only for entry-type values outside the enum.
                Throw New ArgumentException("Inventory Controller was passed unknown entry type.")
        End Select

    End Sub

    ''' <summary>
    ''' Bin-level twin of Add: same required-field checks, records the bin ID, verifies the item
    ''' type, and files the line by sign with its quantity made positive. No bill-of-materials
    ''' expansion, pricing or account lookup happens here.
    ''' </summary>
    Friend Sub AddBinEntries(ByVal PartNumber As String, ByVal Location As String, ByVal Quantity As Decimal, ByVal LineNumber As Integer, ByVal lngBinId As Long)
        'OPERATION SPECIFIC
        If Len(PartNumber) = 0 Then
            Throw New ArgumentException("Inventory Controller expected Item Number which was not provided.")
        End If
        If Len(Location) = 0 Then
            Throw New ArgumentException("Inventory Controller expected Inventory Location which was not provided.")
        End If
        If Quantity = 0 Then
            Throw New ArgumentException("Inventory Controller can't process lines with zero quantity.")
        End If
        If LineNumber <= 0 Then
            Throw New ArgumentException("Inventory Controller can't process lines with line number less than or equal to zero.")
        End If

        'SET UP ENTRY LINE
        Dim EntryLine As New clInvBinLine
        'GENERAL SPECIFICS
        EntryLine.PartNumber = PartNumber
        EntryLine.Location = Location
        EntryLine.Qty = Quantity
        EntryLine.LineNo = LineNumber
        ' MainLineNo mirrors LineNumber so the bin row carries the document line number in both
        ' columns sent to the procedure.
        EntryLine.BinId = lngBinId
        EntryLine.MainLineNo = LineNumber

        'OBTAIN EXTRA INFORMATION, IF VALID, AND ADD TO COLLECTION

        'Type of item retrieval
        Dim GetInfo As New SqlClient.SqlCommand("SELECT intType FROM fnTblInvForLocJoin() tblInv LEFT JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInv.strLocName = tblInvExt.strLocName LEFT JOIN tblAccountSets ON  tblInvExt.strAcctSet = tblAccountSets.strAcctSet WHERE tblInv.strPartNumber = @SQPartNumber AND (tblInv.strLocName = @SQstrLocName OR tblInv.strLocName IS NULL)", cn, TRANS)
        ' Only intType is read, through the same item and location lookup as Add; an unknown part
        ' throws before the line is stored.
        GetInfo.Parameters.AddWithValue("@SQPartNumber", EntryLine.PartNumber)
        GetInfo.Parameters.AddWithValue("@SQstrLocName", EntryLine.Location)
        Using ItemReader As SqlClient.SqlDataReader = GetInfo.ExecuteReader
            If Not ItemReader.HasRows Then
                Throw New InventoryNotFoundException("Part: " & EntryLine.PartNumber)
            Else
                ItemReader.Read()
                EntryLine.Type = CType(ItemReader(0), PL_InvItemType)
                ItemReader.Close()
            End If
        End Using
        Select Case EntryLine.Type

            Case PL_InvItemType.Item, PL_InvItemType.Service, PL_InvItemType.Labor, PL_InvItemType.Buyout
                'Types allowed
            Case Else
                Throw New ArgumentException("An unknown item type was passed into the inventory transaction.")
        End Select


        ' For all three entry-type groups a negative quantity is flipped and goes to
        ' RemovingBinEntries, and a positive one goes to AddingBinEntries.
        Select Case EntryType
            Case InvEntryType.Sales, InvEntryType.SalesDeliveryAdvice
                If Quantity < 0 Then
                    EntryLine.Qty = EntryLine.Qty * -1

                    RemovingBinEntries.Add(EntryLine)
                Else
                    AddingBinEntries.Add(EntryLine)
                End If
            Case InvEntryType.Purchases
                If Quantity < 0 Then
                    EntryLine.Qty = EntryLine.Qty * -1
                    RemovingBinEntries.Add(EntryLine)
                Else
                    AddingBinEntries.Add(EntryLine)
                End If
            Case InvEntryType.Adjustments
                If Quantity < 0 Then
                    EntryLine.Qty = EntryLine.Qty * -1
                    RemovingBinEntries.Add(EntryLine)
                Else
                    AddingBinEntries.Add(EntryLine)
                End If
            Case Else
                Throw New ArgumentException("Inventory Controller was passed unknown entry type.")
        End Select

    End Sub

    Default Friend ReadOnly Property Entries(ByVal Index As Integer) As clInvEntryLine
        Get
            If Index <= AddingEntries.Count - 1 Then
                Return AddingEntries(Index)
            Else
                Dim IndexRemoving As Integer = Index - AddingEntries.Count
                Return RemovingEntries(IndexRemoving)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Total of both lists; the combined indexer accepts 0 to this value minus one.
    ''' </summary>
    Friend ReadOnly Property EntriesCount() As Integer
        Get
            Return AddingEntries.Count + RemovingEntries.Count
        End Get
    End Property

    ''' <summary>
    ''' Direct access to the adding list; uCommitJournal reads each line's ZeroStockValue through
    ''' it.
    ''' </summary>
    Friend ReadOnly Property AddEntries(ByVal Index As Integer) As clInvEntryLine
        Get
            Return AddingEntries(Index)
        End Get
    End Property

    Friend ReadOnly Property AddEntriesCount() As Integer
        Get
            Return AddingEntries.Count
        End Get
    End Property

    ''' <summary>
    ''' Direct access to the removing list; uCommitJournal reads ZeroStockValue and LastReceivedCost
    ''' through it.
    ''' </summary>
    Friend ReadOnly Property RemoveEntries(ByVal Index As Integer) As clInvEntryLine
        Get
            Return RemovingEntries(Index)
        End Get
    End Property

    Friend ReadOnly Property RemoveEntriesCount() As Integer
        Get
            Return RemovingEntries.Count
        End Get
    End Property

    ''' <summary>
    ''' Tracking ID reserved by the constructor; available before either commit has run.
    ''' </summary>
    Friend ReadOnly Property InvTrackingID() As Long
        Get
            Return m_InvTrackID
        End Get
    End Property
#End Region

#Region "Module Specific Entries"
    ''' <summary>
    ''' Posts the staged lines to the stock tables: for each adding line and then each removing line
    ''' it reads current on-hand figures and GL accounts, works out the journal amounts on the line
    ''' object, and updates tblInvExt and tblInv. Everything runs on the caller's transaction, so an
    ''' exception part-way leaves earlier updates pending there and m_JournalCommitted unset.
    ''' blnIgnoreNegInv bypasses both negative-stock checks.
    ''' </summary>
    Friend Sub uCommitJournal(Optional ByVal blnIgnoreNegInv As Boolean = False)

        If m_JournalCommitted Then
            ' The stock updates add and subtract deltas, so a second run would apply every
            ' quantity and value change again; it is refused.
            Throw New InvalidOperationException("Inventory Journal has already been committed.")
        End If
        'CREATE COMMONLY USED COMMANDS AND REMOVE
        Dim GetAddingItemDetails As New SqlClient.SqlCommand("SELECT tblInvExt.decOnHand, tblInvExt.decValue, tblAccountSets.intGLAsset, tblAccountSets.intGLRevenue, tblAccountSets.intGLExpCOGS, tblAccountSets.intGLVariance, tblInv.decLastPPUnit, tblInv.decBuyToStock FROM tblAccountSets INNER JOIN fnTblInvForLocJoin() tblInv ON tblAccountSets.strAcctSet = tblInv.strAcctSet INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInv.strLocName = tblInvExt.strLocName WHERE (tblInv.strPartNumber = @SQNumber) AND (tblInvExt.strLocName = @SQLocation)", cn, TRANS)
        ' Reads on-hand quantity and value at the location, the account set's asset, revenue,
        ' expense and variance accounts, and the item's last purchase price and decBuyToStock.
        ' Parameters are declared once here and given new values for each adding line.
        GetAddingItemDetails.Parameters.Add("@SQNumber", SqlDbType.NVarChar)
        GetAddingItemDetails.Parameters.Add("@SQLocation", SqlDbType.NVarChar)

        ' Account lookup for non-stock types; the account set is chosen by dbo.fnAcctSetLocation
        ' for the part and location.
        Dim GetAddingNonStockDetails As New SqlClient.SqlCommand("SELECT intGLRevenue,intGLExpCOGS,intGLAsset FROM tblAccountSets WHERE strAcctSet = dbo.fnAcctSetLocation(@SQPart,@SQLocation)", cn, TRANS)
        GetAddingNonStockDetails.Parameters.Add("@SQPart", SqlDbType.NVarChar)
        GetAddingNonStockDetails.Parameters.Add("@SQLocation", SqlDbType.NVarChar)

        ' Labor lines take a single account from tblInv.intExpAcct, or 0 when it is null.
        Dim GetExpAcct As New SqlCommand("SELECT ISNULL(intExpAcct,0) FROM tblInv WHERE strPartNumber = @SQPartNumber", cn, TRANS)
        GetExpAcct.Parameters.Add("@SQPartNumber", SqlDbType.NVarChar)

        ' Adds the deltas to the location row: avail and on-hand move by the same positive
        ' quantity, and value moves by AmountAsset as a plain number whatever AmountAssetIsCredit
        ' says.
        Dim UpdateInvAddingLineStock As New SqlClient.SqlCommand("UPDATE tblInvExt SET decAvail = decAvail + @SQAvail, decOnHand = decOnHand + @SQOH,decValue = decValue + @SQVal WHERE strPartNumber = @SQPart AND strLocName = @SQLoc", cn, TRANS)
        ' Purchase summary update: besides the stock totals it stamps the last purchase date and
        ' price, adds the expense amount to COGS YTD and counts the transaction.
        Dim UpdateInvAddingLineItemMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, decLastPPUnit = @SQLPP, decSumAvail = decSumAvail + @SQAvail, decSumOnHand = decSumOnHand + @SQOH, decSumValue = decSumValue + @SQVal, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
        ' Sales-return summary update: stock totals rise while the sold amount, sold quantity and
        ' COGS YTD are reduced.
        Dim UpdateInvAddingLineSaleMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAvail = decSumAvail + @SQAvail, decSumOnHand = decSumOnHand + @SQOH, decSumValue = decSumValue + @SQVal, decSumAmtSoldYTD = decSumAmtSoldYTD - @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD - @SQSumQtySold, decSumCOGSYTD = decSumCOGSYTD - @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
        ' Delivery-advice variant of the return update: stock totals rise and COGS YTD falls, but
        ' sold amount and sold quantity are left alone.
        Dim UpdateInvAddingLineSaleDAMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAvail = decSumAvail + @SQAvail, decSumOnHand = decSumOnHand + @SQOH, decSumValue = decSumValue + @SQVal, decSumCOGSYTD = decSumCOGSYTD - @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
        ' Adjustment variant: stock totals and COGS YTD only, with no purchase or sale date and no
        ' transaction counter.
        Dim UpdateInvAddingLineAdjustMain As New SqlClient.SqlCommand("UPDATE tblInv SET decSumAvail = decSumAvail + @SQAvail, decSumOnHand = decSumOnHand + @SQOH, decSumValue = decSumValue + @SQVal, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)

        ' Service items carry no stock, so their sale and purchase updates change only the sales
        ' or purchase statistics.
        Dim UpdateInvAddingLineSaleService As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAmtSoldYTD = decSumAmtSoldYTD - @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD - @SQSumQtySold, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
        Dim UpdateInvAddingLinePurchaseService As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, decLastPPUnit = @SQLPP, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)

        ' Used for Buyout sales returns; unlike the service variant it also reduces COGS YTD by
        ' the expense amount.
        Dim UpdateInvAddingLineSaleServiceDA As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAmtSoldYTD = decSumAmtSoldYTD - @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD - @SQSumQtySold, decSumCOGSYTD = decSumCOGSYTD - @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
        ' Used for Buyout purchases; stamps the purchase date and adds the asset amount to COGS
        ' YTD.
        Dim UpdateInvAddingLinePurchaseServiceDA As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)


        'JOURNAL LINE HANDLER START
        For index = 0 To AddingEntries.Count - 1

            'Journal line handler for tblJournal and tblInv
            Select Case AddingEntries(index).Type
                'Item
                Case PL_InvItemType.Item
                    'GET ITEM DETAILS AND ADD TO OBJECT FOR AVAIL. VALIDATION
                    GetAddingItemDetails.Parameters("@SQNumber").Value = AddingEntries(index).PartNumber
                    GetAddingItemDetails.Parameters("@SQLocation").Value = AddingEntries(index).Location

                    ' SingleRow: one tblInvExt row is expected per part and location. This lookup
                    ' needs the exact location, whereas the one in Add also accepted a row without
                    ' a location name.
                    Using reader = GetAddingItemDetails.ExecuteReader(CommandBehavior.SingleRow)
                        If Not reader.HasRows Then
                            Throw New InventoryNotFoundException("Part: " & AddingEntries(index).PartNumber)
                        Else
                            reader.Read()
                            AddingEntries(index).OnHandQty = reader(0)
                            AddingEntries(index).OnHandValue = reader(1)
                            ' In non-integrated mode revenue and expense come straight from the
                            ' account set, and no asset or variance account is read.
                            If PL_NonIntegratedStock Then
                                AddingEntries(index).RevenueAccount = reader(3)
                                AddingEntries(index).ExpenseAccount = reader(4)
                            Else
                                AddingEntries(index).AssetAccount = reader(2)
                                ' In integrated mode a revenue account already on the line, from
                                ' Add or from the parent of a BOM component, is kept; only a blank
                                ' one is filled from the account set.
                                If String.IsNullOrWhiteSpace(AddingEntries(index).RevenueAccount) Then
                                    AddingEntries(index).RevenueAccount = reader(3)
                                End If
                                AddingEntries(index).ExpenseAccount = reader(4)
                                AddingEntries(index).VarianceAccount = reader(5)
                            End If

                            If Me.AddEntries(index).ZeroStockValue Then
                                ' Per-stock-unit last price = cost / decBuyToStock, rounded to
                                ' cents. ZeroStockValue lines divide the caller's LastReceivedCost
                                ' instead of tblInv.decLastPPUnit. E.g. 12.00 / 6 = 2.00; 10.00 /
                                ' 3 = 3.33.
                                AddingEntries(index).LPPPerStockUnit = Math.Round(AddingEntries(index).LastReceivedCost / CDec(reader(7)), 2)
                            Else
                                AddingEntries(index).LPPPerStockUnit = Math.Round(CDec(reader(6)) / CDec(reader(7)), 2)
                            End If

                            reader.Close()
                        End If
                    End Using

                    ' Each flag stores IsOperating's answer for that account; FillupDataTable
                    ' later writes the three flags into the rows sent to the stored procedure.
                    AddingEntries(index).RevenueAccountIsOperating = IsOperating(AddingEntries(index).RevenueAccount)
                    AddingEntries(index).ExpenseAccountIsOperating = IsOperating(AddingEntries(index).ExpenseAccount)
                    AddingEntries(index).VarianceAccountIsOperating = IsOperating(AddingEntries(index).VarianceAccount)

                    'Service
                Case PL_InvItemType.Service And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    'GET DETAILS OF:-
                    '- Revenue
                    '- Exp/COGS
                    GetAddingNonStockDetails.Parameters("@SQPart").Value = AddingEntries(index).PartNumber
                    GetAddingNonStockDetails.Parameters("@SQLocation").Value = AddingEntries(index).Location

                    Using reader = GetAddingNonStockDetails.ExecuteReader(CommandBehavior.SingleRow)
                        If Not reader.HasRows Then
                            Throw New InventoryNotFoundException("Part: " & AddingEntries(index).PartNumber)
                        Else
                            reader.Read()
                            ' Service lines need revenue and expense accounts only, since no stock
                            ' value moves for them.
                            AddingEntries(index).RevenueAccount = reader(0)
                            AddingEntries(index).ExpenseAccount = reader(1)
                            reader.Close()
                        End If
                    End Using

                    AddingEntries(index).RevenueAccountIsOperating = IsOperating(AddingEntries(index).RevenueAccount)
                    AddingEntries(index).ExpenseAccountIsOperating = IsOperating(AddingEntries(index).ExpenseAccount)

                    'Buyout
                Case PL_InvItemType.Buyout
                    Select Case EntryType
                        Case InvEntryType.Purchases
                            GetAddingNonStockDetails.Parameters("@SQPart").Value = AddingEntries(index).PartNumber
                            GetAddingNonStockDetails.Parameters("@SQLocation").Value = AddingEntries(index).Location

                            Using reader = GetAddingNonStockDetails.ExecuteReader(CommandBehavior.SingleRow)
                                If Not reader.HasRows Then
                                    Throw New InventoryNotFoundException("Part: " & AddingEntries(index).PartNumber)
                                Else
                                    reader.Read()
                                    AddingEntries(index).RevenueAccount = reader(0)
                                    AddingEntries(index).ExpenseAccount = reader(1)
                                    ' Buyout lines also get an asset account, because buyout
                                    ' purchases and integrated buyout sales post to AmountAsset.
                                    AddingEntries(index).AssetAccount = reader(2)
                                    reader.Close()
                                End If
                            End Using

                            AddingEntries(index).RevenueAccountIsOperating = IsOperating(AddingEntries(index).RevenueAccount)
                            AddingEntries(index).ExpenseAccountIsOperating = IsOperating(AddingEntries(index).ExpenseAccount)
                        Case InvEntryType.Sales
                            GetAddingNonStockDetails.Parameters("@SQPart").Value = AddingEntries(index).PartNumber
                            GetAddingNonStockDetails.Parameters("@SQLocation").Value = AddingEntries(index).Location

                            Using reader = GetAddingNonStockDetails.ExecuteReader(CommandBehavior.SingleRow)
                                If Not reader.HasRows Then
                                    Throw New InventoryNotFoundException("Part: " & AddingEntries(index).PartNumber)
                                Else
                                    reader.Read()
                                    AddingEntries(index).RevenueAccount = reader(0)
                                    AddingEntries(index).ExpenseAccount = reader(1)
                                    AddingEntries(index).AssetAccount = reader(2)
                                    reader.Close()
                                End If
                            End Using

                            AddingEntries(index).RevenueAccountIsOperating = IsOperating(AddingEntries(index).RevenueAccount)
                            AddingEntries(index).ExpenseAccountIsOperating = IsOperating(AddingEntries(index).ExpenseAccount)
                    End Select

                    'Labor
                Case PL_InvItemType.Labor And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    GetExpAcct.Parameters("@SQPartNumber").Value = AddingEntries(index).PartNumber
                    ' A part with no tblInv row gives Nothing, which fails the blank test and
                    ' throws; a null account comes back as 0 through ISNULL. The one account
                    ' serves as both revenue and expense.
                    Dim expAcct As String = GetExpAcct.ExecuteScalar
                    If String.IsNullOrWhiteSpace(expAcct) Then Throw New InventoryNotFoundException("Expense Account not found for item: " & AddingEntries(index).PartNumber)
                    AddingEntries(index).RevenueAccount = expAcct
                    AddingEntries(index).ExpenseAccount = expAcct
                    AddingEntries(index).RevenueAccountIsOperating = IsOperating(AddingEntries(index).RevenueAccount)
                    AddingEntries(index).ExpenseAccountIsOperating = IsOperating(AddingEntries(index).ExpenseAccount)
            End Select


            'MODULE TRANSACTION DETAILS ADDER
            Select Case AddingEntries(index).Type
                'Item
                Case PL_InvItemType.Item
                    'TEST IF NEGATIVE INVENTORY REPORTING IS TOLD OFF EVENTUALLY
                    If AddingEntries(index).OnHandQty < 0 And AddingEntries(index).OnHandValue < 0 And blnNegInvMovingAvg = False And blnIgnoreNegInv = False Then
                        ' Refuses to add to an item whose quantity and value are both below zero,
                        ' unless negative moving average is on or the caller ignores the check.
                        ' E.g. on hand −3 worth −15.00 throws; on hand −3 worth 0.00 does not.
                        Throw New InventoryUnbalancedException("Cannot adjust stock while stock VALUE is in the negatives. Item Number: " & AddingEntries(index).PartNumber)
                    End If


                    ' A Sales addition is a return, so the selling price becomes a debit to
                    ' revenue.
                    If EntryType = InvEntryType.Sales Then
                        AddingEntries(index).AmountRevenue = AddingEntries(index).SellingPrice
                        AddingEntries(index).AmountRevenueIsCredit = False
                    End If

                    ' In this loop DecLPPTransIn is the unit cost of the incoming stock and
                    ' AddingTransValue is the line total; DecimalLPPTransIn holds the average cost
                    ' of the existing negative stock and stays 0 unless the next block sets it.
                    Dim DecLPPTransIn As Decimal
                    Dim DecimalLPPTransIn As Decimal
                    Dim AddingTransValue As Decimal

                    If AddingEntries(index).OnHandQty < 0 And blnNegInvMovingAvg Then
                        ' E.g. on hand −4 worth −18.00 gives 4.50 per unit. Only the
                        ' moving-average branches below read this value.
                        DecimalLPPTransIn = AddingEntries(index).OnHandValue / AddingEntries(index).OnHandQty
                    End If


                    'Computation of transaction value and LPP into transaction
                    If AddingEntries(index).SpecifyValue Then
                        ' A specified value fixes the total: 45.00 for qty 10 gives 4.50 per unit
                        ' and a total of exactly 45.00.
                        DecLPPTransIn = AddingEntries(index).SpecifiedValue / AddingEntries(index).Qty
                        AddingTransValue = AddingEntries(index).SpecifiedValue
                    Else
                        ' Without one, positive stock is valued at its current average (50.00 / 10
                        ' = 5.00) and empty or negative stock at the last price per stock unit.
                        If AddingEntries(index).OnHandQty > 0 Then
                            DecLPPTransIn = AddingEntries(index).OnHandValue / AddingEntries(index).OnHandQty
                        Else
                            'ON HAND QTY <= 0
                            DecLPPTransIn = AddingEntries(index).LPPPerStockUnit
                        End If
                        ' Total = unit cost × quantity, e.g. 5.00 × 4 = 20.00.
                        AddingTransValue = DecLPPTransIn * AddingEntries(index).Qty
                    End If

                    ' Rounded to cents after the multiplication, so 3.333 × 3 = 9.999 posts as
                    ' 10.00.
                    AddingTransValue = Math.Round(AddingTransValue, 2)
                    'Computation of different journal entries
                    Dim newOnHand As Decimal = AddingEntries(index).OnHandQty + AddingEntries(index).Qty

                    ' Standard branch. Where on-hand lands decides the split: at or below zero
                    ' after the addition no asset amount is set, starting from zero or above the
                    ' whole value goes to the asset, and crossing from negative to positive the
                    ' value is split in two.
                    If blnNegInvMovingAvg = False Then
                        If newOnHand <= 0 Then

                            ' Reads as (not Sales and not delivery advice) or a reversing delivery
                            ' advice: purchases, adjustments and reversals expense the full value
                            ' and record it as COGS, while a plain sales return that stays at or
                            ' below zero gets no cost amounts here.
                            If Not EntryType = InvEntryType.Sales And Not EntryType = InvEntryType.SalesDeliveryAdvice Or AddingEntries(index).ReversingDeliveryAdvice = True Then
                                AddingEntries(index).AmountExp = AddingTransValue
                                AddingEntries(index).AmountExpIsCredit = 0
                                AddingEntries(index).AmountCOGS = AddingTransValue
                            End If

                        ElseIf AddingEntries(index).OnHandQty >= 0 Then
                            'Non-negative Qty

                            If EntryType <> InvEntryType.Sales Then

                                'oneInventoryExpenseAccount
                                If PL_NonIntegratedStock Then
                                    ' Non-integrated stock mirrors the asset debit with an expense
                                    ' debit of the same value.
                                    AddingEntries(index).AmountExp = AddingTransValue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                End If
                                ' The whole value is debited to the asset, and this is also what
                                ' the stock update adds to decValue.
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                            Else 'ONLY FOR SALES
                                ' A sales return puts the cost back into stock: asset debit, an
                                ' expense credit in integrated mode, and COGS set to the same
                                ' value for ReturnCOGS.
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0

                                If Not PL_NonIntegratedStock Then
                                    AddingEntries(index).AmountExp = AddingTransValue
                                    AddingEntries(index).AmountExpIsCredit = 1
                                End If
                                AddingEntries(index).AmountCOGS = AddingTransValue

                            End If
                        Else
                            'negative qty to positive
                            'handler for credit asset debit expense for negatives to positive and vice versa

                            Dim NegTransValue As Decimal = Math.Round((AddingEntries(index).OnHandQty * -1) * DecLPPTransIn, 2)
                            ' Split at zero: the shortfall is priced at this line's unit cost and
                            ' the rest goes to the asset. E.g. on hand −3, qty 5, unit 5.00, total
                            ' 25.00: NegTransValue 15.00, PositiveTransValue 10.00.
                            Dim PositiveTransValue As Decimal = AddingTransValue - NegTransValue
                            If EntryType <> InvEntryType.Sales Then

                                If PL_NonIntegratedStock Then
                                    AddingEntries(index).AmountExp = PositiveTransValue + NegTransValue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                Else
                                    ' Integrated: the 15.00 shortfall portion is debited to
                                    ' expense and only the 10.00 reaches the asset and decValue.
                                    ' Non-integrated expenses the full 25.00.
                                    AddingEntries(index).AmountExp = NegTransValue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                End If

                                AddingEntries(index).AmountAsset = PositiveTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0

                            Else 'ONLY FOR SALES
                                'one inventory expense account
                                If Not PL_NonIntegratedStock Then
                                    ' For sales returns only the positive portion is recorded, as
                                    ' asset debit, expense credit in integrated mode, and COGS;
                                    ' the shortfall portion posts nothing.
                                    AddingEntries(index).AmountExp = PositiveTransValue
                                    AddingEntries(index).AmountExpIsCredit = 1
                                End If
                                AddingEntries(index).AmountAsset = PositiveTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0

                                AddingEntries(index).AmountCOGS = PositiveTransValue

                            End If

                        End If

                    Else
                        ' Moving-average branch for additions that leave on-hand at or below zero;
                        ' with a positive quantity this implies the stock was negative, so
                        ' DecimalLPPTransIn was set above.
                        If newOnHand <= 0 Then
                            Dim variancevalue As Decimal = 0
                            'If Item is specified quantity, there wont be variance
                            If EntryType = InvEntryType.SalesDeliveryAdvice Then
                                ' Delivery advice values the addition at this line's unit cost and
                                ' posts no variance.
                                AddingTransValue = Math.Round(DecLPPTransIn * AddingEntries(index).Qty, 2)
                            Else
                                AddingTransValue = Math.Round(DecimalLPPTransIn * AddingEntries(index).Qty, 2)
                                ' Other types value it at the existing negative stock's average
                                ' and book the gap to this line's cost as variance. E.g. on hand
                                ' −5 worth −20.00 (4.00 each), qty 2, line cost 5.00: value 8.00,
                                ' variance 10.00 − 8.00 = 2.00.
                                variancevalue = Math.Round(DecLPPTransIn * AddingEntries(index).Qty, 2) - AddingTransValue
                            End If
                            If EntryType <> InvEntryType.Sales Then

                                If PL_NonIntegratedStock Then
                                    ' Non-integrated folds the variance into the expense, so 8.00
                                    ' + 2.00 = 10.00 in the example.
                                    AddingEntries(index).AmountExp = AddingTransValue + variancevalue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                ElseIf Not EntryType = InvEntryType.SalesDeliveryAdvice Then
                                    ' The sign picks the side: a positive variance (line cost
                                    ' above the average) is a debit, a negative one a credit of
                                    ' its size, e.g. −1.50 becomes a 1.50 credit.
                                    If variancevalue < 0 Then
                                        AddingEntries(index).AmountVariance = variancevalue * -1
                                        AddingEntries(index).AmountVarianceIsCredit = 1
                                    Else
                                        AddingEntries(index).AmountVariance = variancevalue
                                        AddingEntries(index).AmountVarianceIsCredit = 0
                                    End If
                                End If

                                ' Asset and decValue move by the average-priced value, 8.00 in the
                                ' example, which keeps the remaining negative stock at its own
                                ' average.
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0

                            Else
                                'ONLY FOR SALES
                                If Not PL_NonIntegratedStock Then
                                    ' Sales returns record that same value as asset debit, as
                                    ' expense credit in integrated mode and as COGS, with no
                                    ' variance.
                                    AddingEntries(index).AmountExp = AddingTransValue
                                    AddingEntries(index).AmountExpIsCredit = 1
                                End If
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                                AddingEntries(index).AmountCOGS = AddingTransValue
                            End If

                        ElseIf AddingEntries(index).OnHandQty >= 0 Then
                            'Non-negative Qty

                            If Not EntryType = InvEntryType.Sales Then

                                'oneInventoryExpenseAccount
                                If PL_NonIntegratedStock Then
                                    AddingEntries(index).AmountExp = AddingTransValue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                End If
                                ' Stock that was not negative is handled as in the standard
                                ' branch: the whole value goes to the asset.
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                            Else
                                'ONLY FOR SALES

                                If Not PL_NonIntegratedStock Then
                                    AddingEntries(index).AmountExp = AddingTransValue
                                    AddingEntries(index).AmountExpIsCredit = 1
                                End If
                                AddingEntries(index).AmountAsset = AddingTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                                AddingEntries(index).AmountCOGS = AddingTransValue
                            End If
                        Else
                            'negative qty to positive
                            'handler for credit asset debit expense for negatives to positive and vice versa

                            Dim NegQty = AddingEntries(index).OnHandQty * -1
                            ' The shortfall is priced at the existing negative average, the rest
                            ' at this line's cost, and any gap to the line total is variance. E.g.
                            ' on hand −3 worth −12.00 (4.00), qty 5, line cost 5.00, total 25.00:
                            ' NegTransValue 12.00, PositiveTransValue 10.00 + 12.00 = 22.00,
                            ' variance 3.00 debit.
                            Dim NegTransValue As Decimal = Math.Round(NegQty * DecimalLPPTransIn, 2)
                            Dim PositiveTransValue As Decimal = Math.Round(((AddingEntries(index).Qty - NegQty) * DecLPPTransIn), 2) + NegTransValue
                            Dim VarianceTransValue As Decimal = AddingTransValue - PositiveTransValue

                            'negative portion

                            If Not EntryType = InvEntryType.Sales Then

                                'one inventory expense account
                                If PL_NonIntegratedStock Then
                                    ' Non-integrated expenses 22.00 + 3.00, the full 25.00 of the
                                    ' example, instead of booking a variance.
                                    AddingEntries(index).AmountExp = PositiveTransValue + VarianceTransValue
                                    AddingEntries(index).AmountExpIsCredit = 0.0
                                ElseIf VarianceTransValue < 0 Then
                                    AddingEntries(index).AmountVariance = VarianceTransValue * -1
                                    AddingEntries(index).AmountVarianceIsCredit = 1
                                Else
                                    AddingEntries(index).AmountVariance = VarianceTransValue
                                    AddingEntries(index).AmountVarianceIsCredit = 0
                                End If
                                'positive portion

                                AddingEntries(index).AmountAsset = PositiveTransValue
                                ' The asset and decValue take 22.00, so after the update the
                                ' location holds 2 units worth −12.00 + 22.00 = 10.00, i.e. 5.00
                                ' each.
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                            Else

                                ' Sales returns record the 22.00 as asset debit, as expense credit
                                ' in integrated mode and as COGS, with no variance.
                                AddingEntries(index).AmountAsset = PositiveTransValue
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                                If Not PL_NonIntegratedStock Then
                                    AddingEntries(index).AmountExp = PositiveTransValue
                                    AddingEntries(index).AmountExpIsCredit = 1
                                End If
                                AddingEntries(index).AmountCOGS = PositiveTransValue
                            End If
                        End If

                    End If

                    'Commit Journal Lines
                    UpdateInvAddingLineStock.Parameters.Clear()
                    ' The stock row uses the line's positive quantity and whatever AmountAsset the
                    ' branch above produced; parameters are cleared first because they are
                    ' re-added for each line.
                    UpdateInvAddingLineStock.Parameters.AddWithValue("@SQAvail", AddingEntries(index).Qty)
                    UpdateInvAddingLineStock.Parameters.AddWithValue("@SQOH", AddingEntries(index).Qty)
                    UpdateInvAddingLineStock.Parameters.AddWithValue("@SQVal", AddingEntries(index).AmountAsset)
                    UpdateInvAddingLineStock.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                    UpdateInvAddingLineStock.Parameters.AddWithValue("@SQLoc", AddingEntries(index).Location)
                    UpdateInvAddingLineStock.ExecuteNonQuery()

                    ' The tblInv summary update is chosen by entry type; any other value leaves
                    ' tblInv untouched.
                    Select Case EntryType
                        Case InvEntryType.Purchases
                            'Commit Journal Lines
                            UpdateInvAddingLineItemMain.Parameters.Clear()
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            ' Last purchase price is the document's buy unit cost, not the
                            ' per-stock-unit figure used for valuation above.
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQLPP", AddingEntries(index).BuyUnitCost)
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQAvail", AddingEntries(index).Qty)
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQOH", AddingEntries(index).Qty)
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQVal", AddingEntries(index).AmountAsset)
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLineItemMain.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineItemMain.ExecuteNonQuery()
                        Case InvEntryType.Sales
                            'Commit Journal Lines
                            UpdateInvAddingLineSaleMain.Parameters.Clear()
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQAvail", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQOH", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQVal", AddingEntries(index).AmountAsset)
                            ' A return reduces the sold amount and sold quantity by the line's
                            ' revenue and quantity.
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQSumAmtSold", AddingEntries(index).AmountRevenue)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQSumQtySold", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLineSaleMain.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineSaleMain.ExecuteNonQuery()
                        Case InvEntryType.SalesDeliveryAdvice
                            'Commit Journal Lines
                            UpdateInvAddingLineSaleDAMain.Parameters.Clear()
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQAvail", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQOH", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQVal", AddingEntries(index).AmountAsset)
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLineSaleDAMain.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineSaleDAMain.ExecuteNonQuery()
                        Case InvEntryType.Adjustments
                            'Commit Journal Lines
                            UpdateInvAddingLineAdjustMain.Parameters.Clear()
                            UpdateInvAddingLineAdjustMain.Parameters.AddWithValue("@SQAvail", AddingEntries(index).Qty)
                            UpdateInvAddingLineAdjustMain.Parameters.AddWithValue("@SQOH", AddingEntries(index).Qty)
                            UpdateInvAddingLineAdjustMain.Parameters.AddWithValue("@SQVal", AddingEntries(index).AmountAsset)
                            UpdateInvAddingLineAdjustMain.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLineAdjustMain.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineAdjustMain.ExecuteNonQuery()
                        Case Else

                    End Select

                    'Service
                Case PL_InvItemType.Service And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    ' Service lines: a return reduces sales statistics with a revenue debit, a
                    ' purchase posts its specified value as an expense debit, and adjustments
                    ' throw.
                    Select Case EntryType
                        Case InvEntryType.Sales
                            AddingEntries(index).AmountRevenue = AddingEntries(index).SellingPrice
                            AddingEntries(index).AmountRevenueIsCredit = False

                            UpdateInvAddingLineSaleService.Parameters.Clear()
                            UpdateInvAddingLineSaleService.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvAddingLineSaleService.Parameters.AddWithValue("@SQSumAmtSold", AddingEntries(index).AmountRevenue)
                            UpdateInvAddingLineSaleService.Parameters.AddWithValue("@SQSumQtySold", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleService.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineSaleService.ExecuteNonQuery()
                        Case InvEntryType.Purchases
                            AddingEntries(index).AmountExp = AddingEntries(index).SpecifiedValue
                            AddingEntries(index).AmountExpIsCredit = False

                            UpdateInvAddingLinePurchaseService.Parameters.Clear()
                            UpdateInvAddingLinePurchaseService.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            UpdateInvAddingLinePurchaseService.Parameters.AddWithValue("@SQLPP", AddingEntries(index).BuyUnitCost)
                            UpdateInvAddingLinePurchaseService.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLinePurchaseService.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLinePurchaseService.ExecuteNonQuery()

                        Case InvEntryType.Adjustments
                            ' Thrown inside the loop, after earlier lines have already updated the
                            ' stock tables in the transaction.
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Service Items.")
                    End Select

                    'Buyout item
                Case PL_InvItemType.Buyout
                    Select Case EntryType
                        Case InvEntryType.Sales
                            AddingEntries(index).AmountRevenue = AddingEntries(index).SellingPrice
                            AddingEntries(index).AmountRevenueIsCredit = False


                            If Not PL_NonIntegratedStock Then
                                ' Integrated buyout returns cost StandardCost × qty as expense
                                ' credit and asset debit, e.g. 7.50 × 4 = 30.00, with no rounding
                                ' applied.
                                AddingEntries(index).AmountExp = AddingEntries(index).StandardCost * AddingEntries(index).Qty
                                AddingEntries(index).AmountExpIsCredit = 1
                                AddingEntries(index).AmountAsset = AddingEntries(index).StandardCost * AddingEntries(index).Qty
                                AddingEntries(index).AmountAssetIsCredit = 0.0
                            End If


                            UpdateInvAddingLineSaleServiceDA.Parameters.Clear()
                            UpdateInvAddingLineSaleServiceDA.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvAddingLineSaleServiceDA.Parameters.AddWithValue("@SQSumAmtSold", AddingEntries(index).AmountRevenue)
                            UpdateInvAddingLineSaleServiceDA.Parameters.AddWithValue("@SQSumQtySold", AddingEntries(index).Qty)
                            UpdateInvAddingLineSaleServiceDA.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountExp)
                            UpdateInvAddingLineSaleServiceDA.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLineSaleServiceDA.ExecuteNonQuery()
                        Case InvEntryType.Purchases
                            ' A buyout purchase posts its specified value as an asset debit and
                            ' adds it to COGS YTD.
                            AddingEntries(index).AmountAsset = AddingEntries(index).SpecifiedValue
                            AddingEntries(index).AmountAssetIsCredit = False

                            UpdateInvAddingLinePurchaseServiceDA.Parameters.Clear()
                            UpdateInvAddingLinePurchaseServiceDA.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            UpdateInvAddingLinePurchaseServiceDA.Parameters.AddWithValue("@SQSumCOGS", AddingEntries(index).AmountAsset)
                            UpdateInvAddingLinePurchaseServiceDA.Parameters.AddWithValue("@SQPart", AddingEntries(index).PartNumber)
                            UpdateInvAddingLinePurchaseServiceDA.ExecuteNonQuery()
                        Case InvEntryType.Adjustments
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Buyout Items.")
                    End Select


                    'Labor
                Case PL_InvItemType.Labor And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    ' Labor lines only get their amounts set; no tblInv statistics are updated for
                    ' them.
                    Select Case EntryType
                        Case InvEntryType.Sales, InvEntryType.SalesDeliveryAdvice
                            AddingEntries(index).AmountRevenue = AddingEntries(index).SellingPrice
                            AddingEntries(index).AmountRevenueIsCredit = False
                        Case InvEntryType.Purchases
                            AddingEntries(index).AmountExp = AddingEntries(index).SpecifiedValue
                            AddingEntries(index).AmountExpIsCredit = False

                        Case InvEntryType.Adjustments
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Journal Codes.")
                    End Select

            End Select

        Next

        'COMMIT REMOVING JOURNAL LINES
        For Index = 0 To RemovingEntries.Count - 1

            'GET INVENTORY INFORMATION FOR NOW
            Select Case RemovingEntries(Index).Type
                'Item
                Case PL_InvItemType.Item

                    ' Same detail query as the adding loop, built afresh for each line with its
                    ' parameters added by value.
                    Dim GetRemovingItemDetails As New SqlClient.SqlCommand("SELECT tblInvExt.decOnHand, tblInvExt.decValue, tblAccountSets.intGLAsset, tblAccountSets.intGLRevenue, tblAccountSets.intGLExpCOGS, tblAccountSets.intGLVariance, tblInv.decLastPPUnit, tblInv.decBuyToStock FROM tblAccountSets INNER JOIN dbo.fnTblInvForLocJoin() tblInv ON tblAccountSets.strAcctSet = tblinv.strAcctSet INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInv.strLocName = tblInvExt.strLocName WHERE (tblInv.strPartNumber = @SQNumber) AND (tblInvExt.strLocName = @SQLocation)", cn, TRANS)

                    GetRemovingItemDetails.Parameters.AddWithValue("@SQNumber", RemovingEntries(Index).PartNumber).SqlDbType = SqlDbType.NVarChar
                    GetRemovingItemDetails.Parameters.AddWithValue("@SQLocation", RemovingEntries(Index).Location).SqlDbType = SqlDbType.NVarChar

                    Using reader = GetRemovingItemDetails.ExecuteReader(CommandBehavior.SingleRow)
                        If Not reader.HasRows Then
                            Throw New InventoryNotFoundException("Part: " & RemovingEntries(Index).PartNumber)
                        Else
                            reader.Read()
                            RemovingEntries(Index).OnHandQty = reader(0)
                            RemovingEntries(Index).OnHandValue = reader(1)
                            ' Unlike the adding loop, the asset account is read here in both
                            ' modes.
                            RemovingEntries(Index).AssetAccount = reader(2)
                            If PL_NonIntegratedStock Then
                                RemovingEntries(Index).RevenueAccount = reader(3)
                                RemovingEntries(Index).ExpenseAccount = reader(4)
                            Else
                                ' Integrated mode again keeps a revenue account that is already on
                                ' the line and fills only a blank one.
                                If String.IsNullOrWhiteSpace(RemovingEntries(Index).RevenueAccount) Then
                                    RemovingEntries(Index).RevenueAccount = reader(3)
                                End If
                                RemovingEntries(Index).ExpenseAccount = reader(4)
                                RemovingEntries(Index).VarianceAccount = reader(5)
                            End If

                            If Me.RemoveEntries(Index).ZeroStockValue Then
                                ' Same per-stock-unit price rule as for additions, reading
                                ' ZeroStockValue and LastReceivedCost through RemoveEntries.
                                RemovingEntries(Index).LPPPerStockUnit = Math.Round(Me.RemoveEntries(Index).LastReceivedCost / CDec(reader(7)), 2)
                            Else
                                RemovingEntries(Index).LPPPerStockUnit = Math.Round(CDec(reader(6)) / CDec(reader(7)), 2)
                            End If

                            reader.Close()
                        End If
                    End Using

                    RemovingEntries(Index).RevenueAccountIsOperating = IsOperating(RemovingEntries(Index).RevenueAccount)
                    RemovingEntries(Index).ExpenseAccountIsOperating = IsOperating(RemovingEntries(Index).ExpenseAccount)
                    RemovingEntries(Index).VarianceAccountIsOperating = IsOperating(RemovingEntries(Index).VarianceAccount)

                    'Service
                Case PL_InvItemType.Service And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    'GET DETAILS OF:-
                    '- Revenue
                    '- Exp/COGS
                    Dim GetRemovingNonStockDetails As New SqlClient.SqlCommand("SELECT intGLRevenue,intGLExpCOGS FROM tblAccountSets WHERE strAcctSet = dbo.fnAcctSetLocation(@SQPart,@SQLocation)", cn, TRANS)
                    GetRemovingNonStockDetails.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber).SqlDbType = SqlDbType.NVarChar
                    GetRemovingNonStockDetails.Parameters.AddWithValue("@SQLocation", RemovingEntries(Index).Location).SqlDbType = SqlDbType.NVarChar

                    Using reader = GetRemovingNonStockDetails.ExecuteReader(CommandBehavior.SingleRow)
                        If Not reader.HasRows Then
                            Throw New InventoryNotFoundException("Part: " & RemovingEntries(Index).PartNumber)
                        Else
                            reader.Read()
                            ' Service removals need revenue and expense accounts only.
                            RemovingEntries(Index).RevenueAccount = reader(0)
                            RemovingEntries(Index).ExpenseAccount = reader(1)
                            reader.Close()
                        End If
                    End Using
                    RemovingEntries(Index).RevenueAccountIsOperating = IsOperating(RemovingEntries(Index).RevenueAccount)
                    RemovingEntries(Index).ExpenseAccountIsOperating = IsOperating(RemovingEntries(Index).ExpenseAccount)

                    'Buyout
                Case PL_InvItemType.Buyout
                    Dim GetRemovingNonStockDetails As New SqlClient.SqlCommand("SELECT intGLRevenue,intGLExpCOGS,intGLAsset FROM tblAccountSets WHERE strAcctSet = dbo.fnAcctSetLocation(@SQPart,@SQLocation)", cn, TRANS)
                    GetRemovingNonStockDetails.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber).SqlDbType = SqlDbType.NVarChar
                    GetRemovingNonStockDetails.Parameters.AddWithValue("@SQLocation", RemovingEntries(Index).Location).SqlDbType = SqlDbType.NVarChar

                    Using reader = GetRemovingNonStockDetails.ExecuteReader(CommandBehavior.SingleRow)
                        If Not reader.HasRows Then
                            Throw New InventoryNotFoundException("Part: " & RemovingEntries(Index).PartNumber)
                        Else
                            reader.Read()
                            RemovingEntries(Index).RevenueAccount = reader(0)
                            RemovingEntries(Index).ExpenseAccount = reader(1)
                            ' Buyout removals also read the asset account, which integrated buyout
                            ' sales credit.
                            RemovingEntries(Index).AssetAccount = reader(2)
                            reader.Close()
                        End If
                    End Using
                    RemovingEntries(Index).RevenueAccountIsOperating = IsOperating(RemovingEntries(Index).RevenueAccount)
                    RemovingEntries(Index).ExpenseAccountIsOperating = IsOperating(RemovingEntries(Index).ExpenseAccount)

                    'Labor
                Case PL_InvItemType.Labor And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    Dim GetRemovingNonStockDetails As New SqlClient.SqlCommand("SELECT ISNULL(intExpAcct,0) FROM tblInv WHERE strPartNumber = @SQPartNumber", cn, TRANS)
                    GetRemovingNonStockDetails.Parameters.AddWithValue("@SQPartNumber", RemovingEntries(Index).PartNumber)
                    ' As for additions, a missing tblInv row throws, a null account reads as 0,
                    ' and the one account serves as revenue and expense.
                    Dim expAcct As String = GetRemovingNonStockDetails.ExecuteScalar
                    If String.IsNullOrWhiteSpace(expAcct) Then Throw New InventoryNotFoundException("Expense Account not found for item: " & RemovingEntries(Index).PartNumber)
                    RemovingEntries(Index).RevenueAccount = expAcct
                    RemovingEntries(Index).ExpenseAccount = expAcct
                    RemovingEntries(Index).RevenueAccountIsOperating = IsOperating(RemovingEntries(Index).RevenueAccount)
                    RemovingEntries(Index).ExpenseAccountIsOperating = IsOperating(RemovingEntries(Index).ExpenseAccount)
            End Select

            'CHECK COMMIT VALIDITY
            Select Case RemovingEntries(Index).Type
                'Item
                Case PL_InvItemType.Item

                    ' Same negative-value guard as for additions, with the same two ways around
                    ' it.
                    If RemovingEntries(Index).OnHandQty < 0 And RemovingEntries(Index).OnHandValue < 0 And blnNegInvMovingAvg = False And blnIgnoreNegInv = False Then
                        Throw New InventoryUnbalancedException("Cannot adjust stock while stock VALUE is in the negatives. Item Number: " & RemovingEntries(Index).PartNumber)
                    End If

                    'MODULE TRANSACTION DETAILS ADDER

                    If EntryType = InvEntryType.Sales Then
                        ' A sale credits revenue with the selling price.
                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SellingPrice
                        RemovingEntries(Index).AmountRevenueIsCredit = True
                    End If

                    Dim DecLPPTransIn As Decimal = 0
                    ' In this loop the names swap roles: DecimalLPPTransIn is the unit cost and
                    ' DecLPPTransIn ends as the rounded line total.
                    Dim DecimalLPPTransIn As Decimal = 0

                    If RemovingEntries(Index).OnHandQty < 0 And blnNegInvMovingAvg Then
                        DecLPPTransIn = RemovingEntries(Index).OnHandValue / RemovingEntries(Index).OnHandQty
                    Else
                        DecLPPTransIn = 0
                    End If

                    'NOT CHANGED IN REMOVING IS SPECIFY VALUE CASE IS HANDLED IN INV ENTRY LINE
                    If RemovingEntries(Index).SpecifyValue Then
                        ' A specified value is the line total; e.g. 36.00 over qty 4 gives 9.00
                        ' per unit and a total of 36.00.
                        DecimalLPPTransIn = RemovingEntries(Index).SpecifiedValue / RemovingEntries(Index).Qty
                        DecLPPTransIn = RemovingEntries(Index).SpecifiedValue
                    Else
                        ' Otherwise the unit cost is the current average when stock is positive
                        ' (50.00 / 10 = 5.00) and the last price per stock unit when it is zero or
                        ' negative.
                        If RemovingEntries(Index).OnHandQty > 0 Then
                            DecimalLPPTransIn = RemovingEntries(Index).OnHandValue / RemovingEntries(Index).OnHandQty
                        Else
                            DecimalLPPTransIn = RemovingEntries(Index).LPPPerStockUnit
                        End If
                        ' Total = unit × qty, then rounded to cents: 5.00 × 4 = 20.00.
                        DecLPPTransIn = DecimalLPPTransIn * RemovingEntries(Index).Qty
                    End If
                    DecLPPTransIn = Math.Round(DecLPPTransIn, 2)
                    'COMPUTE EXP AND ASSET AMOUNTS
                    Dim newOnHand As Decimal = RemovingEntries(Index).OnHandQty - RemovingEntries(Index).Qty
                    If newOnHand > 0 Then
                        ' Removal that leaves stock above zero, without a specified value: the
                        ' asset is credited with the computed total. For a sale in integrated mode
                        ' the same total is debited to expense and kept as COGS, 20.00 each in the
                        ' example.
                        If RemovingEntries(Index).SpecifyValue = False Then
                            If EntryType <> InvEntryType.Sales Then
                                If PL_NonIntegratedStock Then
                                    RemovingEntries(Index).AmountExp = DecLPPTransIn
                                    RemovingEntries(Index).AmountExpIsCredit = 1.0
                                End If
                                RemovingEntries(Index).AmountAsset = DecLPPTransIn
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0

                            Else 'ONLY FOR SALES
                                If Not PL_NonIntegratedStock Then
                                    RemovingEntries(Index).AmountExp = DecLPPTransIn
                                    RemovingEntries(Index).AmountExpIsCredit = 0.0
                                End If
                                RemovingEntries(Index).AmountAsset = DecLPPTransIn
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                                RemovingEntries(Index).AmountCOGS = DecLPPTransIn
                            End If
                        Else
                            ' Specified value within the on-hand value: the asset is credited with
                            ' it; non-integrated adds a matching expense credit, or a revenue
                            ' credit for sales.
                            If RemovingEntries(Index).OnHandValue >= RemovingEntries(Index).SpecifiedValue Then

                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        'Inventory expense account for the rest of transaction
                                        RemovingEntries(Index).AmountExp = DecLPPTransIn
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        'ONLY FOR SALES

                                        RemovingEntries(Index).AmountRevenue = DecLPPTransIn
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If
                                End If

                                RemovingEntries(Index).AmountAsset = DecLPPTransIn
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0

                            Else
                                'SPECIFY VALUE AND SPECIFY VALUE > ON HAND VALUE
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        'Inventory expense account for the rest of transaction
                                        RemovingEntries(Index).AmountExp = RemovingEntries(Index).SpecifiedValue
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        'ONLY FOR SALES
                                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SpecifiedValue
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If

                                    ' Non-integrated credits the full specified value to the asset
                                    ' as well as to expense or revenue.
                                    RemovingEntries(Index).AmountAsset = RemovingEntries(Index).SpecifiedValue
                                    RemovingEntries(Index).AmountAssetIsCredit = 1.0
                                Else
                                    ' Specified value above the on-hand value: integrated caps the
                                    ' asset credit at the on-hand value and credits the excess to
                                    ' variance. E.g. on hand worth 30.00, specified 35.00: asset
                                    ' 30.00, variance 5.00 credit.
                                    RemovingEntries(Index).AmountVariance = RemovingEntries(Index).SpecifiedValue - RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountVarianceIsCredit = 1

                                    RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountAssetIsCredit = 1.0
                                End If

                            End If

                        End If

                    ElseIf newOnHand = 0 Then
                        ' Removal that empties the location: without a specified value the asset
                        ' credit is the remaining on-hand value itself, so decValue ends at
                        ' exactly zero regardless of rounding in the unit cost.
                        If RemovingEntries(Index).SpecifyValue = False Then
                            If Not EntryType = InvEntryType.Sales Then
                                If PL_NonIntegratedStock Then
                                    RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountExpIsCredit = 1.0
                                End If
                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                            Else 'ONLY FOR SALES
                                'ONE INVENTORY EXPENSE ACCOUNT
                                If Not PL_NonIntegratedStock Then
                                    ' For a sale, integrated mode debits expense and records COGS
                                    ' with that same on-hand value.
                                    RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountExpIsCredit = 0.0
                                End If

                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0

                                RemovingEntries(Index).AmountCOGS = RemovingEntries(Index).OnHandValue
                            End If

                        Else
                            ' With a specified value the asset is still credited with the on-hand
                            ' value; in integrated mode any gap between the two goes to variance.
                            If RemovingEntries(Index).OnHandValue = RemovingEntries(Index).SpecifiedValue Then
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If

                                End If

                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                            ElseIf RemovingEntries(Index).OnHandValue < RemovingEntries(Index).SpecifiedValue Then
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If
                                Else
                                    ' Specified above on-hand: the excess is credited to variance,
                                    ' e.g. 12.00 against 10.00 gives a 2.00 credit.
                                    RemovingEntries(Index).AmountVariance = (RemovingEntries(Index).SpecifiedValue) - (RemovingEntries(Index).OnHandValue)
                                    RemovingEntries(Index).AmountVarianceIsCredit = 1.0
                                End If
                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                            Else
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If

                                Else
                                    ' Specified below on-hand: the shortfall is debited to
                                    ' variance, e.g. 8.00 against 10.00 gives a 2.00 debit while
                                    ' the asset credit stays 10.00.
                                    RemovingEntries(Index).AmountVariance = RemovingEntries(Index).OnHandValue - RemovingEntries(Index).SpecifiedValue
                                    RemovingEntries(Index).AmountVarianceIsCredit = 0.0
                                End If
                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                            End If
                        End If

                    ElseIf newOnHand < 0 Then

                        If blnAllowNegInv = False And blnIgnoreNegInv = False Then
                            ' A removal that would take stock below zero is refused when the
                            ' company options forbid negative inventory, unless the caller ignores
                            ' the check.
                            Throw New NoNegativeInventoryException("Item Number: " & RemovingEntries(Index).PartNumber & " On Hand: " & RemovingEntries(Index).OnHandQty)
                        End If

                        ' Standard (non-moving-average) handling of a removal that ends below
                        ' zero.
                        If blnNegInvMovingAvg = False Then
                            If RemovingEntries(Index).SpecifyValue = False Then
                                If EntryType <> InvEntryType.Sales Then
                                    ' Only stock that was positive has value to clear: the asset
                                    ' is credited with the whole on-hand value and the part below
                                    ' zero carries none. E.g. 2 units worth 10.00, qty 5: asset
                                    ' credit 10.00, stock ends at −3 worth 0.00. Stock already at
                                    ' or below zero gets no amounts.
                                    If RemovingEntries(Index).OnHandQty > 0 Then
                                        If PL_NonIntegratedStock Then
                                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                            RemovingEntries(Index).AmountExpIsCredit = 1.0
                                        End If
                                        RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountAssetIsCredit = 1.0
                                    End If

                                Else
                                    ' Sales do the same and mirror the credit as an expense debit
                                    ' in integrated mode and as COGS.
                                    If RemovingEntries(Index).OnHandQty > 0 Then
                                        If Not PL_NonIntegratedStock Then
                                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                            RemovingEntries(Index).AmountExpIsCredit = 0.0
                                        End If
                                        RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountAssetIsCredit = 1.0
                                        RemovingEntries(Index).AmountCOGS = RemovingEntries(Index).OnHandValue
                                    End If
                                End If

                            Else 'IF SPECIFY VALUE IS SPECIFIED VALUE
                                'ASSUMPTION: WE WON'T SPECIFY VALUE IF OH VALUE IS FLOOR OF 0, THUS ONLY DEAL WITH ONHAND VALUE > 0 or < 0

                                If RemovingEntries(Index).OnHandQty <= 0 Then
                                    'ONHAND QTY WELL BE LESS THAN 0 SO IN THIS CASE JUST ADD REGARDLESS OF NEG OR POSITIVE
                                    If PL_NonIntegratedStock Then
                                        ' Specified value while stock is already zero or negative:
                                        ' the whole specified value goes to a variance credit in
                                        ' integrated mode, or to an expense or revenue credit
                                        ' otherwise, and no asset amount is set.
                                        If EntryType <> InvEntryType.Sales Then
                                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).SpecifiedValue
                                            RemovingEntries(Index).AmountExpIsCredit = 1.0
                                        Else
                                            'ONLY FOR SALES
                                            RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SpecifiedValue
                                            RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                        End If
                                    Else
                                        RemovingEntries(Index).AmountVariance = RemovingEntries(Index).SpecifiedValue
                                        RemovingEntries(Index).AmountVarianceIsCredit = 1.0
                                    End If
                                Else
                                    'ONHAND QTY > 0 ONHAND VALUE > 0
                                    'CASES: ONHAND VALUE > SPECIFIED VALUE: BALANCING REMOVAL (POSIVE AND NEGATIVE ONHANDQTY)
                                    '                                     INVENTORY EXPENSE IN CASE OF NONINTEGRATED SWITCH, VARIANCE ADJUSTMENT OTHERWISE
                                    '       ONHAND VALUE < SPECIFIED VALUE: INVENTORY ADDITION IN CASE OF NON INTEGRATED SWITCH, VARIANCE ADJUSTMENT OTHERWISE
                                    'VARIANCE CHECK (either side)
                                    'INVENTORY ACCOUNT AMOUNT-VARIANCE handled

                                    If RemovingEntries(Index).OnHandValue > RemovingEntries(Index).SpecifiedValue Then
                                        If PL_NonIntegratedStock Then
                                            If EntryType <> InvEntryType.Sales Then
                                                RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue - RemovingEntries(Index).SpecifiedValue
                                                RemovingEntries(Index).AmountExpIsCredit = 0
                                            Else
                                                'ONLY FOR SALES

                                                RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue - RemovingEntries(Index).SpecifiedValue
                                                RemovingEntries(Index).AmountRevenueIsCredit = 0

                                            End If
                                        Else
                                            ' Specified value against positive stock, integrated:
                                            ' the difference from the on-hand value is variance, a
                                            ' debit when the on-hand value is higher. E.g. on hand
                                            ' 30.00, specified 25.00: variance 5.00 debit.
                                            RemovingEntries(Index).AmountVariance = RemovingEntries(Index).OnHandValue - RemovingEntries(Index).SpecifiedValue
                                            RemovingEntries(Index).AmountVarianceIsCredit = 0
                                        End If

                                    ElseIf RemovingEntries(Index).OnHandValue <> RemovingEntries(Index).SpecifiedValue Then
                                        If PL_NonIntegratedStock Then
                                            If EntryType <> InvEntryType.Sales Then
                                                RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SpecifiedValue - RemovingEntries(Index).OnHandValue
                                                RemovingEntries(Index).AmountRevenueIsCredit = 1
                                            Else
                                                'ONLY FOR SALES

                                                RemovingEntries(Index).AmountExp = RemovingEntries(Index).SpecifiedValue - RemovingEntries(Index).OnHandValue
                                                RemovingEntries(Index).AmountExpIsCredit = 1

                                            End If
                                        Else
                                            ' When the on-hand value is lower the difference is a
                                            ' variance credit, e.g. on hand 30.00, specified 34.00
                                            ' gives 4.00 credit; equal values post no variance.
                                            RemovingEntries(Index).AmountVariance = RemovingEntries(Index).SpecifiedValue - RemovingEntries(Index).OnHandValue
                                            RemovingEntries(Index).AmountVarianceIsCredit = 1
                                        End If

                                    End If

                                    'INVENTORY-EXPENSE/REVENUE


                                    If PL_NonIntegratedStock Then
                                        If EntryType <> InvEntryType.Sales Then
                                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                            RemovingEntries(Index).AmountExpIsCredit = 1

                                        Else
                                            'ONLY FOR SALES
                                            RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue
                                            RemovingEntries(Index).AmountRevenueIsCredit = 1

                                        End If
                                    End If

                                    ' The asset credit is the full on-hand value, so decValue ends
                                    ' at zero while the quantity goes negative.
                                    RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountAssetIsCredit = 1


                                End If
                            End If
                        ElseIf RemovingEntries(Index).SpecifyValue = False Or blnNegInvMovingAvg = True Then
                            'CASE BUY AND SELL SAME COST, NO VARIANCES

                            If Not EntryType = InvEntryType.Sales Then
                                ' Moving-average removal into negative stock without a specified
                                ' value: the new negative stock is valued at the last price per
                                ' stock unit, and the asset amount is what moves decValue from its
                                ' current figure to that target.
                                Dim dblOnHandQty As Decimal = RemovingEntries(Index).OnHandQty
                                Dim dblOnHandValue As Decimal = RemovingEntries(Index).OnHandValue
                                Dim dblNegQty As Decimal = dblOnHandQty - RemovingEntries(Index).Qty
                                ' dblNegValue = target value − current value. E.g. on hand 2 worth
                                ' 12.00, qty 5, unit price 5.00: target −3 × 5.00 = −15.00, so
                                ' dblNegValue = −15.00 − 12.00 = −27.00.
                                Dim dblNegValue As Decimal = (Math.Round(dblNegQty * RemovingEntries(Index).LPPPerStockUnit, 2)) - dblOnHandValue
                                ' dblPosValue compares that with the line's own total: 2 units at
                                ' the 6.00 average give 6.00 × 5 = 30.00, and 30.00 − 27.00 =
                                ' 3.00.
                                Dim dblPosValue As Decimal = DecLPPTransIn + dblNegValue
                                If Not EntryType = InvEntryType.Sales Then
                                    If PL_NonIntegratedStock Then
                                        ' Non-integrated books dblNegValue − dblPosValue instead:
                                        ' −27.00 − 3.00 = −30.00 becomes a 30.00 expense credit.
                                        If dblNegValue - dblPosValue < 0 Then
                                            RemovingEntries(Index).AmountExp = (dblNegValue - dblPosValue) * -1
                                            RemovingEntries(Index).AmountExpIsCredit = 1
                                        Else
                                            RemovingEntries(Index).AmountExp = dblNegValue - dblPosValue
                                            RemovingEntries(Index).AmountExpIsCredit = 0
                                        End If

                                    Else
                                        ' Integrated books dblPosValue as variance: a credit when
                                        ' positive, 3.00 in the example, and a debit of its size
                                        ' when negative.
                                        If dblPosValue < 0 Then
                                            RemovingEntries(Index).AmountVariance = dblPosValue * -1
                                            RemovingEntries(Index).AmountVarianceIsCredit = 0
                                        Else
                                            RemovingEntries(Index).AmountVariance = dblPosValue
                                            RemovingEntries(Index).AmountVarianceIsCredit = 1
                                        End If
                                    End If
                                    ' A negative dblNegValue becomes an asset credit of its size,
                                    ' 27.00 in the example, so the stock update leaves 12.00 −
                                    ' 27.00 = −15.00, the target value.
                                    If dblNegValue < 0 Then
                                        RemovingEntries(Index).AmountAsset = dblNegValue * -1
                                        RemovingEntries(Index).AmountAssetIsCredit = 1
                                    Else
                                        RemovingEntries(Index).AmountAsset = dblNegValue
                                        RemovingEntries(Index).AmountAssetIsCredit = 0
                                    End If
                                Else
                                    If dblNegValue < 0 Then
                                        RemovingEntries(Index).AmountAsset = dblNegValue * -1
                                        RemovingEntries(Index).AmountAssetIsCredit = 1
                                        If Not PL_NonIntegratedStock Then
                                            RemovingEntries(Index).AmountExp = dblNegValue * -1
                                            RemovingEntries(Index).AmountExpIsCredit = 0
                                        End If
                                        RemovingEntries(Index).AmountCOGS = dblNegValue * -1
                                    Else
                                        RemovingEntries(Index).AmountAsset = dblNegValue
                                        RemovingEntries(Index).AmountAssetIsCredit = 0
                                        If Not PL_NonIntegratedStock Then
                                            RemovingEntries(Index).AmountExp = dblNegValue
                                            RemovingEntries(Index).AmountExpIsCredit = 1
                                        End If
                                        RemovingEntries(Index).AmountCOGS = dblNegValue
                                    End If

                                End If
                            Else
                                ' Sales in this branch credit the asset with the line total and
                                ' debit expense in integrated mode and COGS by the same amount.
                                If Not PL_NonIntegratedStock Then
                                    RemovingEntries(Index).AmountExp = DecLPPTransIn
                                    RemovingEntries(Index).AmountExpIsCredit = 0
                                End If
                                RemovingEntries(Index).AmountAsset = DecLPPTransIn
                                RemovingEntries(Index).AmountAssetIsCredit = 1

                                RemovingEntries(Index).AmountCOGS = DecLPPTransIn
                            End If
                        Else
                            'negative inv moving avg
                            If RemovingEntries(Index).OnHandValue >= RemovingEntries(Index).SpecifiedValue Then
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        RemovingEntries(Index).AmountExp = DecLPPTransIn
                                        RemovingEntries(Index).AmountExpIsCredit = 1.0
                                    Else
                                        RemovingEntries(Index).AmountRevenue = DecLPPTransIn
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1.0
                                    End If
                                End If

                                RemovingEntries(Index).AmountAsset = DecLPPTransIn
                                RemovingEntries(Index).AmountAssetIsCredit = 1.0
                            Else
                                If PL_NonIntegratedStock Then
                                    If EntryType <> InvEntryType.Sales Then
                                        RemovingEntries(Index).AmountExp = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountExpIsCredit = 1
                                    Else
                                        RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).OnHandValue
                                        RemovingEntries(Index).AmountRevenueIsCredit = 1
                                    End If
                                Else
                                    'WE GET THE OnHandValue SINCE SPECIFIED VALUE EXCEEDS THE AMOUNT IN OnHand
                                    RemovingEntries(Index).AmountVariance = RemovingEntries(Index).SpecifiedValue - RemovingEntries(Index).OnHandValue
                                    RemovingEntries(Index).AmountVarianceIsCredit = 1
                                End If

                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).OnHandValue
                                RemovingEntries(Index).AmountAssetIsCredit = 1
                            End If

                        End If

                    End If
                    'UPDATE INVENTORY INVTABLES


                    Dim UpdateInvRemovingLineStock As New SqlClient.SqlCommand("UPDATE tblInvExt SET decAvail = decAvail - @SQAvail, decOnHand = decOnHand - @SQOH,decValue = decValue - @SQVal WHERE strPartNumber = @SQPart AND strLocName = @SQLoc", cn, TRANS)
                    ' Subtracts the positive quantity from avail and on-hand and AmountAsset from
                    ' value, whatever AmountAssetIsCredit says.
                    UpdateInvRemovingLineStock.Parameters.Clear()
                    UpdateInvRemovingLineStock.Parameters.AddWithValue("@SQAvail", RemovingEntries(Index).Qty)
                    UpdateInvRemovingLineStock.Parameters.AddWithValue("@SQOH", RemovingEntries(Index).Qty)
                    UpdateInvRemovingLineStock.Parameters.AddWithValue("@SQVal", RemovingEntries(Index).AmountAsset)
                    UpdateInvRemovingLineStock.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                    UpdateInvRemovingLineStock.Parameters.AddWithValue("@SQLoc", RemovingEntries(Index).Location)
                    UpdateInvRemovingLineStock.ExecuteNonQuery()

                    Select Case EntryType
                        Case InvEntryType.Purchases
                            ' Purchase removals reduce stock totals and stamp the purchase date;
                            ' last purchase price and COGS YTD are left alone.
                            Dim UpdateInvRemovingLineItemMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, decSumAvail = decSumAvail - @SQAvail, decSumOnHand = decSumOnHand - @SQOH, decSumValue = decSumValue - @SQVal, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineItemMain.Parameters.Clear()
                            UpdateInvRemovingLineItemMain.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            UpdateInvRemovingLineItemMain.Parameters.AddWithValue("@SQAvail", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineItemMain.Parameters.AddWithValue("@SQOH", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineItemMain.Parameters.AddWithValue("@SQVal", RemovingEntries(Index).AmountAsset)
                            UpdateInvRemovingLineItemMain.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineItemMain.ExecuteNonQuery()

                        Case InvEntryType.Sales
                            ' Sales add to the sold amount, sold quantity, COGS YTD and the
                            ' transaction count.
                            Dim UpdateInvRemovingLineSaleMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAvail = decSumAvail - @SQAvail, decSumOnHand = decSumOnHand - @SQOH, decSumValue = decSumValue - @SQVal, decSumAmtSoldYTD = decSumAmtSoldYTD + @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD + @SQSumQtySold, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineSaleMain.Parameters.Clear()
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQAvail", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQOH", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQVal", RemovingEntries(Index).AmountAsset)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQSumAmtSold", RemovingEntries(Index).AmountRevenue)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQSumQtySold", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQSumCOGS", RemovingEntries(Index).AmountExp)
                            UpdateInvRemovingLineSaleMain.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineSaleMain.ExecuteNonQuery()
                        Case InvEntryType.SalesDeliveryAdvice
                            ' Delivery advice moves stock and COGS YTD but not the sold amount or
                            ' quantity.
                            Dim UpdateInvRemovingLineSaleDAMain As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAvail = decSumAvail - @SQAvail, decSumOnHand = decSumOnHand - @SQOH, decSumValue = decSumValue - @SQVal, decSumCOGSYTD = decSumCOGSYTD + @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineSaleDAMain.Parameters.Clear()
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQAvail", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQOH", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQVal", RemovingEntries(Index).AmountAsset)
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQSumCOGS", RemovingEntries(Index).AmountExp)
                            UpdateInvRemovingLineSaleDAMain.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineSaleDAMain.ExecuteNonQuery()
                        Case InvEntryType.Adjustments
                            ' Adjustment removals change stock totals only.
                            Dim UpdateInvRemovingLineAdjustMain As New SqlClient.SqlCommand("UPDATE tblInv SET decSumAvail = decSumAvail - @SQAvail, decSumOnHand = decSumOnHand - @SQOH, decSumValue = decSumValue - @SQVal, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineAdjustMain.Parameters.AddWithValue("@SQAvail", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineAdjustMain.Parameters.AddWithValue("@SQOH", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineAdjustMain.Parameters.AddWithValue("@SQVal", RemovingEntries(Index).AmountAsset)
                            UpdateInvRemovingLineAdjustMain.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineAdjustMain.ExecuteNonQuery()
                        Case Else
                    End Select

                    'Service
                Case PL_InvItemType.Service And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    Select Case EntryType
                        Case InvEntryType.Sales
                            ' Service sale: revenue credit and sales statistics. A service
                            ' purchase removal posts an expense credit and subtracts it from COGS
                            ' YTD; adjustments throw.
                            RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SellingPrice
                            RemovingEntries(Index).AmountRevenueIsCredit = True

                            Dim UpdateInvRemovingLineSaleService As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAmtSoldYTD = decSumAmtSoldYTD + @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD + @SQSumQtySold, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineSaleService.Parameters.Clear()
                            UpdateInvRemovingLineSaleService.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvRemovingLineSaleService.Parameters.AddWithValue("@SQSumAmtSold", RemovingEntries(Index).AmountRevenue)
                            UpdateInvRemovingLineSaleService.Parameters.AddWithValue("@SQSumQtySold", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleService.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineSaleService.ExecuteNonQuery()
                        Case InvEntryType.Purchases
                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).SpecifiedValue
                            RemovingEntries(Index).AmountExpIsCredit = True

                            Dim UpdateInvRemovingLinePurchaseService As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, decSumCOGSYTD = decSumCOGSYTD - @SQSumCOGS, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLinePurchaseService.Parameters.Clear()
                            UpdateInvRemovingLinePurchaseService.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            UpdateInvRemovingLinePurchaseService.Parameters.AddWithValue("@SQSumCOGS", RemovingEntries(Index).AmountExp)
                            UpdateInvRemovingLinePurchaseService.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLinePurchaseService.ExecuteNonQuery()
                        Case InvEntryType.Adjustments
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Service Items.")
                    End Select

                    'Buyout item
                Case PL_InvItemType.Buyout
                    Select Case EntryType
                        Case InvEntryType.Sales
                            RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SellingPrice
                            RemovingEntries(Index).AmountRevenueIsCredit = True

                            ' Integrated buyout sales credit the asset and debit expense with
                            ' StandardCost × qty, e.g. 7.50 × 4 = 30.00, unrounded; tblInv gets
                            ' only the sales statistics.
                            If Not PL_NonIntegratedStock Then
                                RemovingEntries(Index).AmountAsset = RemovingEntries(Index).StandardCost * RemovingEntries(Index).Qty
                                RemovingEntries(Index).AmountAssetIsCredit = 1

                                RemovingEntries(Index).AmountExp = RemovingEntries(Index).StandardCost * RemovingEntries(Index).Qty
                                RemovingEntries(Index).AmountExpIsCredit = 0
                            End If

                            Dim UpdateInvRemovingLineSaleServiceDA As New SqlClient.SqlCommand("UPDATE tblInv SET dteDateLastSale = @SQSaleDate, decSumAmtSoldYTD = decSumAmtSoldYTD + @SQSumAmtSold, decSumQtySoldYTD = decSumQtySoldYTD + @SQSumQtySold, intSumNumTransYTD = intSumNumTransYTD + 1, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLineSaleServiceDA.Parameters.Clear()
                            UpdateInvRemovingLineSaleServiceDA.Parameters.AddWithValue("@SQSaleDate", dteJournalDate)
                            UpdateInvRemovingLineSaleServiceDA.Parameters.AddWithValue("@SQSumAmtSold", RemovingEntries(Index).AmountRevenue)
                            UpdateInvRemovingLineSaleServiceDA.Parameters.AddWithValue("@SQSumQtySold", RemovingEntries(Index).Qty)
                            UpdateInvRemovingLineSaleServiceDA.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLineSaleServiceDA.ExecuteNonQuery()
                        Case InvEntryType.Purchases
                            ' Buyout purchase removal: an asset credit of the specified value,
                            ' with only the purchase date and update time written to tblInv.
                            RemovingEntries(Index).AmountAsset = RemovingEntries(Index).SpecifiedValue
                            RemovingEntries(Index).AmountAssetIsCredit = True

                            Dim UpdateInvRemovingLinePurchaseServiceDA As New SqlClient.SqlCommand("UPDATE tblInv SET dteLastPurchase = @SQPurchDate, dteLastUpdated = GetDate() WHERE strPartNumber = @SQPart", cn, TRANS)
                            UpdateInvRemovingLinePurchaseServiceDA.Parameters.Clear()
                            UpdateInvRemovingLinePurchaseServiceDA.Parameters.AddWithValue("@SQPurchDate", dteJournalDate)
                            UpdateInvRemovingLinePurchaseServiceDA.Parameters.AddWithValue("@SQPart", RemovingEntries(Index).PartNumber)
                            UpdateInvRemovingLinePurchaseServiceDA.ExecuteNonQuery()
                        Case InvEntryType.Adjustments
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Service Items.")
                    End Select

                    'Labor
                Case PL_InvItemType.Labor And Not EntryType = InvEntryType.SalesDeliveryAdvice
                    ' Labor removals only set revenue or expense amounts; no tblInv update runs
                    ' for them.
                    Select Case EntryType
                        Case InvEntryType.Sales, InvEntryType.SalesDeliveryAdvice
                            RemovingEntries(Index).AmountRevenue = RemovingEntries(Index).SellingPrice
                            RemovingEntries(Index).AmountRevenueIsCredit = True
                        Case InvEntryType.Purchases
                            RemovingEntries(Index).AmountExp = RemovingEntries(Index).SpecifiedValue
                            RemovingEntries(Index).AmountExpIsCredit = True

                        Case InvEntryType.Adjustments
                            Throw New ArgumentException("Inventory Controller does not allow adjustments to Service Items.")
                    End Select

            End Select

        Next
        ' Set only after both loops finish without an exception; uCommitInvTrans checks it.
        m_JournalCommitted = True
    End Sub

    Private Function uCommitInvBinTrans(Optional ByVal blnIgnoreNegInv As Boolean = False)
        Dim GetAddingBinItemDetails As New SqlClient.SqlCommand("SELECT tblInvExtBin.decOnHand FROM tblInvExtBin WHERE (tblInvExtBin.strPartNumber = @SQNumber) AND (tblInvExtBin.strLocName = @SQLocation) AND (tblInvExtBin.lngBinID = @SQBinID)", cn, TRANS)
        GetAddingBinItemDetails.Parameters.Add("@SQNumber", SqlDbType.NVarChar)
        GetAddingBinItemDetails.Parameters.Add("@SQLocation", SqlDbType.NVarChar)
        GetAddingBinItemDetails.Parameters.Add("@SQBinId", SqlDbType.BigInt)

        Dim UpdateInvAddingBinLineStock As New SqlClient.SqlCommand("UPDATE tblInvExtBin SET decAvail = decAvail + @SQAvail, decOnHand = decOnHand + @SQOH WHERE strPartNumber = @SQPart AND strLocName = @SQLoc AND lngBinID = @SQBinID", cn, TRANS)

        For Index = 0 To AddingBinEntries.Count - 1
            'GET ITEM DETAILS AND ADD TO OBJECT FOR AVAIL. VALIDATION
            Dim SelectedItemType As PL_InvItemType = AddingBinEntries(Index).Type

            'Item
            If SelectedItemType = PL_InvItemType.Item Then
                GetAddingBinItemDetails.Parameters("@SQNumber").Value = AddingBinEntries(Index).PartNumber
                GetAddingBinItemDetails.Parameters("@SQLocation").Value = AddingBinEntries(Index).Location
                GetAddingBinItemDetails.Parameters("@SQBinId").Value = AddingBinEntries(Index).BinId


                Using reader = GetAddingBinItemDetails.ExecuteReader(CommandBehavior.SingleRow)
                    If Not reader.HasRows Then
                        Throw New InventoryNotFoundException("Part: " & AddingBinEntries(Index).PartNumber)
                    Else
                        reader.Read()
                        AddingBinEntries(Index).OnHandQty = reader(0)
                        reader.Close()
                    End If
                End Using

            End If


            'MODULE TRANSACTION DETAILS ADDER
            'Item
            If SelectedItemType = PL_InvItemType.Item Then
                'TEST IF NEGATIVE INVENTORY REPORTING IS TOLD OFF EVENTUALLY

                If AddingBinEntries(Index).OnHandQty < 0 And blnAllowNegInv = 0 And blnIgnoreNegInv = False Then Throw New InventoryUnbalancedException("Cannot adjust stock while stock VALUE is in the negatives. Item Number: " & AddingBinEntries(Index).PartNumber)

                'Commit Journal Lines
                Dim newOnHand As Decimal = AddingBinEntries(Index).OnHandQty + AddingBinEntries(Index).Qty
                UpdateInvAddingBinLineStock.Parameters.Clear()
                UpdateInvAddingBinLineStock.Parameters.AddWithValue("@SQAvail", AddingBinEntries(Index).Qty)
                UpdateInvAddingBinLineStock.Parameters.AddWithValue("@SQOH", AddingBinEntries(Index).Qty)
                UpdateInvAddingBinLineStock.Parameters.AddWithValue("@SQPart", AddingBinEntries(Index).PartNumber)
                UpdateInvAddingBinLineStock.Parameters.AddWithValue("@SQLoc", AddingBinEntries(Index).Location)
                UpdateInvAddingBinLineStock.Parameters.AddWithValue("@SQBinId", AddingBinEntries(Index).BinId)
                UpdateInvAddingBinLineStock.ExecuteNonQuery()

            End If


        Next


        For Index = 0 To RemovingBinEntries.Count - 1
            'UPDATE INVENTORY INVTABLES
            Dim SelectedItemType As PL_InvItemType = RemovingBinEntries(Index).Type

            'Item
            If SelectedItemType = PL_InvItemType.Item Then
                Dim GetRemovingBinItemDetails As New SqlClient.SqlCommand("SELECT tblInvExtBin.decOnHand FROM tblInvExtBin WHERE (tblInvExtBin.strPartNumber = @SQNumber) AND (tblInvExtBin.strLocName = @SQLocation) AND (tblInvExtBin.lngBinID = @SQBinID)", cn, TRANS)
                GetRemovingBinItemDetails.Parameters.AddWithValue("@SQNumber", RemovingBinEntries(Index).PartNumber).SqlDbType = SqlDbType.NVarChar
                GetRemovingBinItemDetails.Parameters.AddWithValue("@SQLocation", RemovingBinEntries(Index).Location).SqlDbType = SqlDbType.NVarChar
                GetRemovingBinItemDetails.Parameters.AddWithValue("@SQBinId", RemovingBinEntries(Index).BinId).SqlDbType = SqlDbType.BigInt

                Using reader = GetRemovingBinItemDetails.ExecuteReader(CommandBehavior.SingleRow)
                    If Not reader.HasRows Then
                        Throw New InventoryNotFoundException("Part: " & RemovingBinEntries(Index).PartNumber)
                    Else
                        reader.Read()
                        RemovingBinEntries(Index).OnHandQty = reader(0)
                        reader.Close()
                    End If
                End Using

                'CHECK COMMIT VALIDITY

                'MODULE TRANSACTION DETAILS ADDER

                If RemovingBinEntries(Index).OnHandQty < 0 And blnAllowNegInv = 0 And blnIgnoreNegInv = False Then Throw New InventoryUnbalancedException("Cannot adjust stock while stock VALUE is in the negatives. Item Number: " & RemovingBinEntries(Index).PartNumber)

                'UPDATE INVENTORY INVTABLES
                'Commit Journal Lines
                Dim Newval As Decimal = RemovingBinEntries(Index).OnHandQty - RemovingBinEntries(Index).Qty

                Dim UpdateInvRemovingBinLineStock As New SqlClient.SqlCommand("UPDATE tblInvExtBin SET decAvail = decAvail - @SQAvail, decOnHand = decOnHand - @SQOH WHERE strPartNumber = @SQPart AND strLocName = @SQLoc AND lngBinId = @SQBinId", cn, TRANS)
                UpdateInvRemovingBinLineStock.Parameters.Clear()
                UpdateInvRemovingBinLineStock.Parameters.AddWithValue("@SQAvail", RemovingBinEntries(Index).Qty)
                UpdateInvRemovingBinLineStock.Parameters.AddWithValue("@SQOH", RemovingBinEntries(Index).Qty)
                UpdateInvRemovingBinLineStock.Parameters.AddWithValue("@SQPart", RemovingBinEntries(Index).PartNumber)
                UpdateInvRemovingBinLineStock.Parameters.AddWithValue("@SQLoc", RemovingBinEntries(Index).Location)
                UpdateInvRemovingBinLineStock.Parameters.AddWithValue("@SQBinId", RemovingBinEntries(Index).BinId)
                UpdateInvRemovingBinLineStock.ExecuteNonQuery()

            End If
        Next

    End Function
#End Region

#Region "Inventory Transaction Specific Entries"
    ''' <summary>
    ''' Builds an empty table with the entry-line columns sent to the stored procedure;
    ''' FillupDataTable writes exactly these column names, so a column added here must also be
    ''' filled there.
    ''' </summary>
    Private Function GetDataTable() As Data.DataTable

        Dim dtInvEntries As New DataTable
        dtInvEntries.Columns.Add("PartNumber", GetType(String))
        dtInvEntries.Columns.Add("Location", GetType(String))
        dtInvEntries.Columns.Add("LineNo", GetType(Integer))
        dtInvEntries.Columns.Add("Qty", GetType(Decimal))
        dtInvEntries.Columns.Add("AmountAsset", GetType(Decimal))
        dtInvEntries.Columns.Add("AmountRevenue", GetType(Decimal))
        dtInvEntries.Columns.Add("AmountExp", GetType(Decimal))
        dtInvEntries.Columns.Add("AmountVarianceIsCredit", GetType(Boolean))
        dtInvEntries.Columns.Add("AmountVariance", GetType(Decimal))
        dtInvEntries.Columns.Add("OnHandQty", GetType(Decimal))
        dtInvEntries.Columns.Add("RevenueAccountIsOperating", GetType(Boolean))
        dtInvEntries.Columns.Add("ExpenseAccountIsOperating", GetType(Boolean))
        dtInvEntries.Columns.Add("VarianceAccountIsOperating", GetType(Boolean))
        dtInvEntries.Columns.Add("DiscountTax", GetType(Boolean))
        dtInvEntries.Columns.Add("StandardCost", GetType(Decimal))
        dtInvEntries.Columns.Add("LastReceivedCost", GetType(Decimal))
        dtInvEntries.Columns.Add("IsService", GetType(Boolean))
        dtInvEntries.Columns.Add("IsBuyout", GetType(Boolean))
        dtInvEntries.Columns.Add("MainLineNo", GetType(Integer))
        dtInvEntries.Columns.Add("AmountCOGS", GetType(Decimal))
        Return dtInvEntries
    End Function


    ''' <summary>
    ''' Column set for bin lines; FillupBinDataTable fills it from the two bin lists.
    ''' </summary>
    Private Function GetDataTableBin() As Data.DataTable

        Dim dtInvEntries As New DataTable
        dtInvEntries.Columns.Add("lngBinId", GetType(Long))
        dtInvEntries.Columns.Add("LineNo", GetType(Integer))
        dtInvEntries.Columns.Add("Qty", GetType(Decimal))
        dtInvEntries.Columns.Add("OnHandQty", GetType(Decimal))
        dtInvEntries.Columns.Add("IsService", GetType(Boolean))
        dtInvEntries.Columns.Add("IsBuyout", GetType(Boolean))
        dtInvEntries.Columns.Add("PartNumber", GetType(String))
        dtInvEntries.Columns.Add("Location", GetType(String))
        dtInvEntries.Columns.Add("MainLineNo", GetType(Integer))
        Return dtInvEntries
    End Function

    ''' <summary>
    ''' Copies each line of the adding or removing list into a row, in list order, carrying the
    ''' amounts and flags uCommitJournal computed on the line objects.
    ''' </summary>
    Private Sub FillupDataTable(ByRef dtInvEntries As DataTable, ByVal IsAdding As Boolean)

        ' IIf returns the chosen collection as Object, and For Each walks it through
        ' CollectionBase's enumerator, casting each item to the entry-line type.
        For Each EntryLine As clInvEntryLine In IIf(IsAdding, AddingEntries, RemovingEntries)
            Dim dtRow As DataRow = dtInvEntries.NewRow()
            dtRow("PartNumber") = EntryLine.PartNumber
            dtRow("Location") = EntryLine.Location
            dtRow("LineNo") = EntryLine.LineNo
            dtRow("Qty") = EntryLine.Qty
            dtRow("AmountAsset") = EntryLine.AmountAsset
            dtRow("AmountRevenue") = EntryLine.AmountRevenue
            dtRow("AmountExp") = EntryLine.AmountExp
            dtRow("AmountVarianceIsCredit") = EntryLine.AmountVarianceIsCredit
            dtRow("AmountVariance") = EntryLine.AmountVariance
            dtRow("OnHandQty") = EntryLine.OnHandQty
            dtRow("RevenueAccountIsOperating") = EntryLine.RevenueAccountIsOperating
            dtRow("ExpenseAccountIsOperating") = EntryLine.ExpenseAccountIsOperating
            dtRow("VarianceAccountIsOperating") = EntryLine.VarianceAccountIsOperating
            dtRow("DiscountTax") = EntryLine.DiscountTax
            dtRow("StandardCost") = EntryLine.StandardCost
            dtRow("LastReceivedCost") = EntryLine.LastReceivedCost
            dtRow("IsService") = EntryLine.IsService
            dtRow("IsBuyout") = EntryLine.IsBuyout
            dtRow("MainLineNo") = EntryLine.MainLineNo
            dtRow("AmountCOGS") = EntryLine.AmountCOGS
            dtInvEntries.Rows.Add(dtRow)
        Next

    End Sub

    Private Sub FillupBinDataTable(ByRef dtInvBinEntries As DataTable, ByVal IsAdding As Boolean)

        ' Same copy for bin lines, choosing the adding or removing bin list by the flag.
        For Each EntryLine As clInvBinLine In IIf(IsAdding, AddingBinEntries, RemovingBinEntries)
            Dim dtRow As DataRow = dtInvBinEntries.NewRow()
            dtRow("LineNo") = EntryLine.LineNo
            dtRow("Qty") = EntryLine.Qty
            dtRow("lngBinId") = EntryLine.BinId
            dtRow("OnHandQty") = EntryLine.OnHandQty
            dtRow("IsService") = EntryLine.IsService
            dtRow("IsBuyout") = EntryLine.IsBuyout
            dtRow("PartNumber") = EntryLine.PartNumber
            dtRow("Location") = EntryLine.Location
            dtRow("MainLineNo") = EntryLine.MainLineNo
            dtInvBinEntries.Rows.Add(dtRow)
        Next

    End Sub


    ''' <summary>
    ''' Sends the staged lines with their computed amounts to the uCommitInvTrans stored procedure
    ''' as four table-valued parameters, together with the tracking ID, dates, journal number,
    ''' calling module, source and description. It must follow uCommitJournal and may run once per
    ''' object.
    ''' </summary>
    Friend Sub uCommitInvTrans(ByVal JournalNumber As Long, ByVal CallingModule As PL_InvTrackingModuleTypes, ByVal Source As String, ByVal Comment As String)
        If m_JournalCommitted = False Then
            ' The order is enforced because the rows carry amounts that only uCommitJournal fills
            ' in.
            Throw New InvalidOperationException("Journal Transaction must be committed before Inventory Transactions.")
        End If
        If m_InvTransCommitted = True Then
            Throw New InvalidOperationException("Inventory transaction has already been committed.")
        End If

        ' Two tables per kind built from the same schema, one for additions and one for removals.
        Dim dtAddingInvEntries As DataTable = GetDataTable()
        Dim dtRemovingInvEntries As DataTable = GetDataTable()
        Dim dtBinAddingInvEntries As DataTable = GetDataTableBin()
        Dim dtBinRemovingInvEntries As DataTable = GetDataTableBin()
        FillupDataTable(dtAddingInvEntries, True)
        FillupDataTable(dtRemovingInvEntries, False)
        FillupBinDataTable(dtBinAddingInvEntries, True)
        FillupBinDataTable(dtBinRemovingInvEntries, False)

        Dim commitInvTrans As New SqlClient.SqlCommand("uCommitInvTrans", cn, TRANS)
        commitInvTrans.CommandType = CommandType.StoredProcedure
        commitInvTrans.Parameters.Clear()
        commitInvTrans.Parameters.AddWithValue("@SQID", m_InvTrackID)
        ' The system date is today's date on the client, passed alongside the journal date.
        commitInvTrans.Parameters.AddWithValue("@SQSysDate", Date.Today)
        commitInvTrans.Parameters.AddWithValue("@SQJourDate", dteJournalDate)
        ' The user is passed as the fixed text SysUser.
        commitInvTrans.Parameters.AddWithValue("@SQUser", "SysUser")
        commitInvTrans.Parameters.AddWithValue("@SQJourID", JournalNumber)
        commitInvTrans.Parameters.AddWithValue("@SQModule", CallingModule)
        commitInvTrans.Parameters.AddWithValue("@SQSource", Source)
        commitInvTrans.Parameters.AddWithValue("@SQDesc", Comment)
        ' The current entry type is sent together with the numeric value of each enum member.
        commitInvTrans.Parameters.AddWithValue("@SQInvEntryType", EntryType)
        commitInvTrans.Parameters.AddWithValue("@SQInvEntryTypeSales", InvEntryType.Sales)
        commitInvTrans.Parameters.AddWithValue("@SQInvEntryTypeSalesDeliveryAdvice", InvEntryType.SalesDeliveryAdvice)
        commitInvTrans.Parameters.AddWithValue("@SQInvEntryTypePurchases", InvEntryType.Purchases)
        commitInvTrans.Parameters.AddWithValue("@SQInvEntryTypeAdjustments", InvEntryType.Adjustments)

        ' Structured marks each DataTable as a table-valued parameter; SqlClient maps its columns
        ' to the procedure's table type by position.
        commitInvTrans.Parameters.AddWithValue("@AddingEntries", dtAddingInvEntries).SqlDbType = SqlDbType.Structured
        commitInvTrans.Parameters.AddWithValue("@RemovingEntries", dtRemovingInvEntries).SqlDbType = SqlDbType.Structured
        commitInvTrans.Parameters.AddWithValue("@AddingBinEntries", dtBinAddingInvEntries).SqlDbType = SqlDbType.Structured
        commitInvTrans.Parameters.AddWithValue("@RemovingBinEntries", dtBinRemovingInvEntries).SqlDbType = SqlDbType.Structured
        commitInvTrans.Parameters.Add("@MessageOUT", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        ' Runs in the caller's transaction; the flag below is set only if the call returns without
        ' an exception.
        commitInvTrans.ExecuteNonQuery()

        m_InvTransCommitted = True
    End Sub

    Private Function IsNegTrans(ByVal Onhand As Decimal, ByVal NewOnHand As Decimal) As Boolean
        If Onhand < 0 Then
            Return True
        ElseIf NewOnHand < 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the account's intAccClass and returns True when it is 29, 30, 35 or 36, False
    ''' otherwise. A GL number with no tblAccounts row makes ExecuteScalar return Nothing, which
    ''' converts to 0 and so to False. Each call runs one query, and commit calls it up to three
    ''' times per line.
    ''' </summary>
    Private Function IsOperating(ByVal AccountNumber As String) As Boolean
        Dim GetIncomeStatementAccount As New SqlClient.SqlCommand("SELECT intAccClass FROM tblAccounts WHERE intGLNumber = @SQGlNumber", cn, TRANS)
        GetIncomeStatementAccount.Parameters.AddWithValue("@SQGlNumber", AccountNumber)
        Dim incomeStatementAccountLevel As Integer = GetIncomeStatementAccount.ExecuteScalar
        If incomeStatementAccountLevel = 29 Then
            Return True
        ElseIf incomeStatementAccountLevel = 30 Then
            Return True
        ElseIf incomeStatementAccountLevel = 35 Then
            Return True
        ElseIf incomeStatementAccountLevel = 36 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reports the COGS for a document line number: the first matching non-service adding line
    ''' gives its AmountCOGS negated, otherwise the first matching removing line gives it as is,
    ''' otherwise 0. E.g. a removing line with COGS 20.00 returns 20.00; an adding line with 8.00
    ''' returns −8.00.
    ''' </summary>
    Friend Function ReturnCOGS(ByVal LineNumber As Integer) As Decimal

        For Index = 0 To AddingEntries.Count - 1
            If AddingEntries(Index).LineNo = LineNumber AndAlso AddingEntries(Index).IsService = False Then
                Return AddingEntries(Index).AmountCOGS * -1
            End If
        Next
        For Index = 0 To RemovingEntries.Count - 1
            If RemovingEntries(Index).LineNo = LineNumber AndAlso RemovingEntries(Index).IsService = False Then
                Return RemovingEntries(Index).AmountCOGS
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Same lookup as ReturnCOGS but reports AmountAsset, negated for adding lines. E.g. a removing
    ''' line with an asset credit of 20.00 returns 20.00; an adding line with an asset debit of 8.00
    ''' returns −8.00; no match returns 0.
    ''' </summary>
    Friend Function ReturnDACOGS(ByVal LineNumber As Integer) As Decimal

        For Index = 0 To AddingEntries.Count - 1
            If AddingEntries(Index).LineNo = LineNumber AndAlso AddingEntries(Index).IsService = False Then
                Return AddingEntries(Index).AmountAsset * -1
            End If
        Next
        For Index = 0 To RemovingEntries.Count - 1
            If RemovingEntries(Index).LineNo = LineNumber AndAlso RemovingEntries(Index).IsService = False Then
                Return RemovingEntries(Index).AmountAsset
            End If
        Next
        Return 0

    End Function

#End Region

End Class
End Namespace

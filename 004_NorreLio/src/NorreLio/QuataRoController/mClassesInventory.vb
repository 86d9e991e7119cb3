Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.Obberen.Common.Settings.mEnums

Namespace Global.NorreLio.QuataRoController

' is only stores core attributes. ot contains buisiness logic etc and routines. 
Class clInvEntryLine

    ' MEMBER VARIABLES
    'Stores essential characteristics of a main entry line

    Friend PartNumber As String ' the item's part number #1
    Friend Location As String 'the location the stock is in
    Friend Qty As Decimal 'the quanity of units stock

    Friend LineNo As Integer 'the line id (index) for this item, in an inventory entry
    ''' <summary>
    ''' Links a sub line back to its main line; on a main line it plays no part.
    ''' </summary>
    Friend MainLineNo As Integer 'the main line no (index) - signifies if this is a sub - 'line (a sub line is for other g loations)-  only applies when this is for a sub line

    ''' <summary>
    ''' SpecifiedValue pairs with SpecifyValue. Both start off and zero, so a new line carries no
    ''' specified value.
    ''' </summary>
    Friend SpecifyValue As Boolean = False '                wether to specify value or not
    Friend SpecifiedValue As Decimal = 0 '                  the value we want to specify
    Friend BuyUnitCost As Decimal = 0 '                     the last/agreed buy unit cost
    Friend SellingPrice As Decimal = 0 '                    the last/set selling price rate
    Friend DiscountTax As Boolean = False '                 wether the item is tax discoutned or not
    '    avalabe stock units - just the stock qty
    Friend StandardCost As Decimal = 0 '                    the papers/agreed standard cost
    Friend LastReceivedCost As Decimal = 0 '                the cost the item was last received for OR the std costs
    Friend ZeroStockValue As Boolean = False
    'NO - avalabe VALUE units -  adds frame of stock value specifiers/
    '                                    stock units
    Friend ReversingDeliveryAdvice = False ' added to flag teh itms as being put back to stock beacsue they have been 'reversed'  ase part of teh reversing delivery advice
    Friend ReturnStock = False ' added to flag teh itms as being put back to stock beacsue they have been 'onward returns' case
    ' the physical type of item. hsoul dbe just and int - the ones not null
    '1 = serv
    '2 = service sub cont
    '3 = stock,
    '4 = fixed asset
    '5 = Free Issue
    '6 = Samples
    '11 = Expenses/Buyout
    Friend Type As mEnums.PL_InvItemType

    Friend AutoBuild As Boolean = False ' this isa flag signifing if it a buildable item which as autobuild set - only if type=11
    Friend AutoBuildSameLoc As Boolean = False ' this isa flag signifing if it a buildable item which as ahave 'buidl item sub ass same loc, only if it has 'auot build also set' Bool) & ,  only if type=11


    Friend OnHandQty As Decimal = 0 'total on hand - non locatio , for all GL links
    Friend OnHandValue As Decimal = 0 '  total on hand - non locatio , for all GL links


    ' ALL THE GL LINKS
    ' THESE ARE EXTRACETD FROM ... DEEPENDING IF ITS A MF OR STOCK ITEM #############################################


    Friend AssetAccount As String = "" '    is  ether 'the  MF FA account' or stock control
    Friend RevenueAccount As String = "" ': unnass,  the default sales ac ,  ifs not, exppened value ults tje 'revenue account set in modalities
    ''' <summary>
    ''' Each IsOperating flag belongs to the account declared just above it, and all start False.
    ''' </summary>
    Friend RevenueAccountIsOperating As Boolean = False
    Friend ExpenseAccount As String = "" 'ac defined in moda
    Friend ExpenseAccountIsOperating As Boolean = False
    Friend VarianceAccount As String = "" ' the account defined for the spec stock item

    Friend VarianceAccountIsOperating As Boolean = False
    Friend LPPPerStockUnit As Decimal = 0 '         the lconsignent price per satock u nit

    ' THESE ARE THE ACTUALY VALUES
    Friend AmountAsset As Decimal = 0 ' this is always credit asset ac in the rpocess - either d asset ac of the item or FA account -
    ''' <summary>
    ''' Each Amount field pairs with the IsCredit flag after it. The flag starts True, so an amount
    ''' posts as a credit unless its flag is set to False.
    ''' </summary>
    Friend AmountAssetIsCredit As Boolean = True
    Friend AmountRevenue As Decimal = 0 ' credit excess revenue' - but only if the revenue account is NOt operating
    Friend AmountRevenueIsCredit As Boolean = True
    Friend AmountExp As Decimal = 0 ' dedit debit expense' - but only if the expnses  account is NOt operating
    Friend AmountExpIsCredit As Boolean = True
    Friend AmountVariance As Decimal = 0 ' dedit or cedit by basis of variance, only if teh styock accunt iss opperating
    Friend AmountVarianceIsCredit As Boolean = True

    ''' <summary>
    ''' Unlike the other amounts, AmountCOGS has no IsCredit flag of its own, so nothing on this
    ''' line records its side.
    ''' </summary>
    Friend AmountCOGS As Decimal = 0 ' this is always allocated for every postivie tiem, this is the ac the 3rd party invoice must be linked to.# or should be EOG/FA ac? is then backed by its own link to the suplier invoice
    ' tehnically a  debit to unit cost/ credit to asset's account, which pays the supplier, and is deducted from the asset, 


    ' END OF DECLARATION OF ATTRIBUTES
    ''' <summary>
    ''' returns true if the line is neither a service nor a buy out
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function IsService() As Boolean

        ' Returns True for every type except Service and BuyOut, so True marks a line that is
        ' neither a service nor a buy out. Both tests must fail for False.
        If Not (Type = PL_InvItemType.Service) And Not (Type = PL_InvItemType.BuyOut) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' checks if line is a buy out
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function IsBuyout() As Boolean
        ' Only BuyOut gives True; Service and every other type give False.
        If Type = PL_InvItemType.BuyOut Then
            Return True
        Else
            Return False
        End If
    End Function

 
End Class 'clInvEntryLine

''' <summary>
''' # keeps the main atttributes for an inv enty line 
''' </summary>
''' <remarks></remarks>
Class clInvBinLine
'######################################################################################################
'    ' MEMBER VARIABLES
    Friend PartNumber As String ' the item's part number
    Friend Location As String 'the location the stock is in

    Friend Qty As Decimal 'the no. of units If type=2,3,4 units =new bins
    Friend LineNo As Integer 'the line # for this inv record, on the samer MainLineNo
    ''' <summary>
    ''' Starts at 0 until a bin is assigned, so 0 means no bin is set on this line.
    ''' </summary>
    Friend BinId As Long = 0
    Friend OnHandQty As Decimal = 0
    ''' <summary>
    ''' Ties this bin record to its entry line. LineNo then numbers the bin records within that same
    ''' MainLineNo.
    ''' </summary>
    Friend MainLineNo As Integer ' the main line no (index) signifies if this is to sub - 'line (a sub line is for other g loations)' only applies when this is for a sub line
    ' the physical type of item. hsoul dbe just and int - the ones not null
    '1 = serv
    '2 = service sub cont
    '3 = stock,
    '4 = fixed asset
    '5 = Free Issue
    '6 = Samples
    '11 = Expenses/Buyout
    Friend Type As mEnums.PL_InvItemType 'this is one of the ones above

    Friend Function IsService() As Boolean

        ' Same rule as the entry line, so a bin line and an entry line of one type always classify
        ' alike.
        If Not (Type = PL_InvItemType.Service) And Not (Type = PL_InvItemType.BuyOut) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' checks if line is a buy out
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function IsBuyout() As Boolean
        ' Only BuyOut gives True, as on the entry line.
        If Type = PL_InvItemType.BuyOut Then
            Return True
        Else
            Return False
        End If
    End Function

 
End Class 'clInvBinLine



End Namespace

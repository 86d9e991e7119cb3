' Both functions read the company's fiscal dates from the first tblCompany row into the shared
' Settings.mSysVariables and derive a session date from today, kept within those dates. Each then
' queries stock items (intType = 1) with the selling price in force on that date and copies them,
' column by column, into a new dsEComItemMaster table. FetchItemMasterFile returns the whole
' dataset with quantities set to zero. FetchItemOnHand returns only the table, with on-hand and
' available quantities for the location in Data(2). Each call overwrites the shared session
' variables, and any exception makes the function return Nothing.
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceProcess
Imports System.IO
Imports System.Management
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports NorreLio.Obberen.Common
Imports NorreLio.Obberen.Common.LogicLayer

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

#Region "Fetch item master file"
    Private Function FetchItemMasterFile(ByVal strCon As String, ByVal Data() As String) As DataSet
        Dim strErrors As String = String.Empty
        Try
            Dim ds As New dsEComItemMaster
            Dim intRows As Integer = 0
            Using ConnCom As New SqlClient.SqlConnection(strCon)
                Try
                    ConnCom.Open()
                    ' Only the first row is read, and only its five date columns. If tblCompany is
                    ' empty, mSysVariables keeps its earlier values and the session date below is
                    ' built from those.
                    Dim CmdCom As New SqlClient.SqlCommand("SELECT dteEarliestTran,dteYearEnds,dteYearStarts,dteLYStarted,dteLYEnded,strName,ISNULL(strCountry,'') FROM tblCompany", ConnCom)
                    Using DR As SqlClient.SqlDataReader = CmdCom.ExecuteReader
                        If DR.HasRows Then
                            DR.Read()
                            Settings.mSysVariables.dteEarliestAllowed = CDate(DR(0))
                            Settings.mSysVariables.dteCurrentYearEnds = CDate(DR(1))
                            Settings.mSysVariables.dteCurrentYearBegan = CDate(DR(2))
                            Settings.mSysVariables.dteLYStarted = CDate(DR(3))
                            Settings.mSysVariables.dteLYEnded = CDate(DR(4))
                            DR.Close()
                        End If
                    End Using
                    ' DateDiff(Day, Today, X) is X minus today in days, so ">= 0" means X is today
                    ' or later. Today is used only when it lies between the earliest allowed date
                    ' and the year end. If the earliest allowed date is 10 days ahead, the second
                    ' DateDiff gives 10 and that date is used. If today is past the year end, the
                    ' year end is used.
                    If DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteEarliestAllowed) <= 0 Then
                        Settings.mSysVariables.dteSessionDate = Date.Today
                    ElseIf DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteEarliestAllowed) >= 0 Then
                        Settings.mSysVariables.dteSessionDate = Settings.mSysVariables.dteEarliestAllowed
                    Else
                        Settings.mSysVariables.dteSessionDate = Settings.mSysVariables.dteCurrentYearEnds
                    End If

                    ' The subquery takes one selling price from any price list whose date range
                    ' covers the session date; without ORDER BY, overlapping lists give no fixed
                    ' choice. ISNULL turns "no price list" into a price of 0. Only the default
                    ' tblInvExt row of each active item is joined, so each part should appear
                    ' once.
                    Dim CmdCom2 As New SqlClient.SqlCommand("SELECT tblInv.strPartNumber, tblInv.strDesc, strCategory, tblInv.bitInvSerialType, strBarcode, strAcctSet, ISNULL((SELECT top 1 decSelling FROM tblInvPrice INNER JOIN tblPriceListsByDate ON tblInvPrice.uidPriceBasedID = tblPriceListsByDate.uidPriceBasedID WHERE @SQdteDate BETWEEN dteStartDate AND dteFinishDate AND tblInvPrice.strPartNumber = tblInv.strPartNumber),0) decPrice,strInvSerialType FROM tblInv INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber" & vbTab & "AND tblInvExt.bitDefault = 1 WHERE intType = 1 and tblInv.bitInactive=0 ORDER BY tblInv.strPartNumber", ConnCom)
                    CmdCom2.Parameters.AddWithValue("SQdteDate", Settings.mSysVariables.dteSessionDate)
                    Using DR2 As SqlClient.SqlDataReader = CmdCom2.ExecuteReader
                        Do While DR2.Read
                            ' Rows.Add with no values adds a row with default values at once; its
                            ' fields are then set by ordinal position. Column 0 is a zero-based
                            ' running count in reader order, which is part-number order.
                            Dim DRne2 As DataRow = ds.tblEComItemMaster.Rows.Add
                            DRne2(0) = intRows
                            DRne2(1) = CStr(DR2("strPartNumber"))
                            ' Mid keeps at most the first 100 characters and leaves shorter text
                            ' unchanged. A NULL description makes CStr throw, which discards the
                            ' whole result.
                            DRne2(2) = Mid(CStr(DR2("strDesc")), 1, 100)
                            DRne2(4) = CDec(DR2("decPrice"))
                            DRne2(5) = CStr(DR2("strCategory"))
                            DRne2(6) = CStr(DR2("strAcctSet"))
                            DRne2(7) = CBool(DR2("bitInvSerialType"))
                            DRne2(8) = CStr(DR2("strBarcode"))
                            DRne2(9) = False
                            ' The master file carries no stock figures, so on-hand and available
                            ' are zero. Columns 3, 13 and 14 are not set here.
                            DRne2(10) = 0
                            DRne2(11) = 0
                            DRne2(12) = CStr(DR2.Item("strPartNumber"))
                            ' The serial type text is filled only for serialized items, with NULL
                            ' turned into an empty string. For other items column 15 keeps its
                            ' default value.
                            If CBool(DR2("bitInvSerialType")) Then
                                DRne2(15) = CStr(IIf(IsDBNull(DR2("strInvSerialType")), "", DR2("strInvSerialType")))
                            End If
                            intRows = intRows + 1
                        Loop
                    End Using
                Catch ex As Exception
                    ' Any failure in a query or a conversion drops the partly filled dataset and
                    ' returns Nothing. The Finally block still closes the connection.
                    strErrors += ex.Message + Environment.NewLine
                    Return Nothing
                Finally
                    ConnCom.Close()
                End Try
            End Using
            Return ds
        Catch ex As Exception
            strErrors += ex.Message + Environment.NewLine
            Return Nothing
        End Try
    End Function
#End Region

#Region "Fetch item on hand"
    ''' <summary>
    ''' Data must hold at least four elements: Data(2) is the location name used in the join, and
    ''' Data(3) is copied into column 14 of every row. strVenName goes into column 13.
    ''' </summary>
    Private Function FetchItemOnHand(ByVal strCon As String, ByVal Data() As String, ByVal strVenName As String, ByVal blnNewVendor As Boolean) As DataTable
        Dim strErrors As String = String.Empty
        Try
            Dim ds As New dsEComItemMaster
            Dim intRows As Integer = 0
            Using ConnCom As New SqlClient.SqlConnection(strCon)
                Try
                    ConnCom.Open()
                    Dim CmdCom As New SqlClient.SqlCommand("SELECT dteEarliestTran,dteYearEnds,dteYearStarts,dteLYStarted,dteLYEnded,strName,ISNULL(strCountry,'') FROM tblCompany", ConnCom)
                    Using DR As SqlClient.SqlDataReader = CmdCom.ExecuteReader
                        If DR.HasRows Then
                            DR.Read()
                            Settings.mSysVariables.dteEarliestAllowed = CDate(DR(0))
                            Settings.mSysVariables.dteCurrentYearEnds = CDate(DR(1))
                            Settings.mSysVariables.dteCurrentYearBegan = CDate(DR(2))
                            Settings.mSysVariables.dteLYStarted = CDate(DR(3))
                            Settings.mSysVariables.dteLYEnded = CDate(DR(4))
                            DR.Close()
                        End If
                    End Using
                    ' Same session-date rule as in FetchItemMasterFile, so this call also resets
                    ' the shared settings.
                    If DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteEarliestAllowed) <= 0 Then
                        Settings.mSysVariables.dteSessionDate = Date.Today
                    ElseIf DateDiff(DateInterval.Day, Date.Today, Settings.mSysVariables.dteEarliestAllowed) >= 0 Then
                        Settings.mSysVariables.dteSessionDate = Settings.mSysVariables.dteEarliestAllowed
                    Else
                        Settings.mSysVariables.dteSessionDate = Settings.mSysVariables.dteCurrentYearEnds
                    End If
                    Dim strSQl As String = ""
                    ' When blnNewVendor is set, every item stocked at the location is returned,
                    ' including items with zero quantities. Otherwise only rows where on hand or
                    ' available is nonzero are returned. In both cases the inner join on
                    ' strLocName drops items that have no row for that location. Unlike the master
                    ' file query, neither query filters on bitInactive or bitDefault.
                    If blnNewVendor Then
                        strSQl = "SELECT tblInv.strPartNumber, tblInv.strDesc, decOnHand As decSumOnHand,strCategory,tblInv.bitInvSerialType,strBarcode,decAvail AS decSumAvail,ISNULL(strAcctSet,'') as strAcctSet,ISNULL((SELECT top 1 decSelling FROM tblInvPrice INNER JOIN tblPriceListsByDate ON tblInvPrice.uidPriceBasedID = tblPriceListsByDate.uidPriceBasedID WHERE @SQdteDate BETWEEN dteStartDate AND dteFinishDate AND tblInvPrice.strPartNumber = tblInv.strPartNumber),0) decPrice,strInvSerialType,strUnitOfMeasure FROM tblInv INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInvExt.strLocName = @SQstrLocName" & _
                        " WHERE intType = 1 ORDER BY tblInv.strPartNumber"
                    Else
                        strSQl = "SELECT tblInv.strPartNumber, tblInv.strDesc, decOnHand As decSumOnHand,strCategory,tblInv.bitInvSerialType,strBarcode,decAvail AS decSumAvail,ISNULL(strAcctSet,'') as strAcctSet,ISNULL((SELECT top 1 decSelling FROM tblInvPrice INNER JOIN tblPriceListsByDate ON tblInvPrice.uidPriceBasedID = tblPriceListsByDate.uidPriceBasedID WHERE @SQdteDate BETWEEN dteStartDate AND dteFinishDate AND tblInvPrice.strPartNumber = tblInv.strPartNumber),0) decPrice,strInvSerialType,strUnitOfMeasure FROM tblInv INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInvExt.strLocName = @SQstrLocName" & _
                     " WHERE intType = 1 AND (decOnHand <> 0 or decAvail<>0) ORDER BY tblInv.strPartNumber"
                    End If
                    Dim CmdCom2 As New SqlClient.SqlCommand(strSQl, ConnCom)
                    CmdCom2.Parameters.AddWithValue("SQdteDate", Settings.mSysVariables.dteSessionDate)

                    ' A location name with no matching tblInvExt rows gives an empty table, not
                    ' Nothing.
                    CmdCom2.Parameters.AddWithValue("SQstrLocName", Data(2))
                    Using DR2 As SqlClient.SqlDataReader = CmdCom2.ExecuteReader
                        Do While DR2.Read
                            Dim DRne2 As DataRow = ds.tblEComItemMaster.Rows.Add
                            DRne2(0) = intRows
                            DRne2(1) = CStr(DR2("strPartNumber"))
                            DRne2(2) = Mid(CStr(DR2("strDesc")), 1, 100)
                            ' Unit of measure is filled here, while the master file leaves column
                            ' 3 unset.
                            DRne2(3) = CStr(DR2("strUnitOfMeasure"))
                            DRne2(4) = CDec(DR2("decPrice"))
                            DRne2(5) = CStr(DR2("strCategory"))
                            DRne2(6) = CStr(DR2("strAcctSet"))
                            DRne2(7) = CBool(DR2("bitInvSerialType"))
                            DRne2(8) = CStr(DR2("strBarcode"))
                            DRne2(9) = False
                            ' The quantities come from the tblInvExt row for the chosen location,
                            ' not from a total across locations.
                            DRne2(10) = CDec(DR2("decSumOnHand"))
                            DRne2(11) = CDec(DR2("decSumAvail"))
                            DRne2(12) = CStr(DR2.Item("strPartNumber"))
                            DRne2(13) = strVenName
                            DRne2(14) = Data(3)
                            If CBool(DR2("bitInvSerialType")) Then
                                DRne2(15) = CStr(IIf(IsDBNull(DR2("strInvSerialType")), "", DR2("strInvSerialType")))
                            End If
                            intRows = intRows + 1
                        Loop
                    End Using
                Catch ex As Exception
                    strErrors += ex.Message + Environment.NewLine
                    Return Nothing
                Finally
                    ConnCom.Close()
                End Try
            End Using
            ' Only the table is returned. It stays attached to the dataset created above.
            Return ds.tblEComItemMaster
        Catch ex As Exception
            strErrors += ex.Message + Environment.NewLine
            Return Nothing
        End Try
    End Function
#End Region

End Class

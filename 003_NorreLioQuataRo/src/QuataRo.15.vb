' Reads customer records from the SQL Server customers table into the typed dsEComCustomers
' dataset and returns it to the caller. FetchCustomerFile copies every listed column of every
' customer. It decrypts streComPassword when CheckFieldEncrypted reports encryption.
' FetchCustomerCreditFile fills the same table shape with only the credit columns, for customers
' under credit control. Both functions open their own connection from the given string and fill a
' fresh dataset on each call. They return Nothing on any failure, so callers must test the result
' before use.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Timers
Imports System.IO
Imports Microsoft.Win32

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase


#Region " E-Commerce "

    ''' <summary>
    ''' Fetches all eCommerce relevant information from the customers file.
    ''' </summary>
    ''' <param name="strCon">Company connection string.</param>
    ''' <param name="Data">Request to upload specific table</param>
    ''' <returns>Customer file dataset</returns>
    Private Function FetchCustomerFile(ByVal strCon As String, ByVal Data() As String) As DataSet
        ' Collects exception text so the inner handler can write it to the event log with the
        ' method name in front.
        Dim strError As String = String.Empty

        Try
            ' A new typed dataset on each call, so rows never build up across calls; rows go into
            ' its tblEComCustomers table.
            Dim DS As New dsEComCustomers

            ' The Using block disposes the connection even when the inner Catch returns early.
            Using con As New SqlConnection(strCon)

                ' This inner handler covers opening, querying and row conversion; any failure
                ' there is logged and the caller gets Nothing rather than a partly filled dataset.
                Try
                    'Open connection
                    con.Open()

                    ' Checked once on the open connection before reading, so every row gets the
                    ' same password handling below.
                    Dim blnEnc As Boolean = CheckFieldEncrypted(con, Nothing)

                    'Create command
                    Dim cmd As New SqlCommand("SELECT strCustName,strStreet1,strStreet2,strCity,strProvince,strPostal,strPhone,strCellPhone,strFax,strEmail,strVAT,strCK,decBalDue,decYTDPurch,decOpenOrders,intDelMethod,bitCreditCtrl,decCreditLimit,bitCreditHold,bitInactive,dteUpdated,strContact,strField1,strField2,strField3,strField4,strField5,strField6,strTaxCode,dteSince,strNotes,strPricelist,uID,decIntRate,strCustDesc,strCountry,strTerm,intDept,strCurrency,decBalDueF,decYTDPurchF,decOpenOrdersF,strField7,strField8,strField9,strField10,strField11,strField12,strEmailInv,strEmailStat,strCustCategory,strCountryCode,strTenderType,decTradeDiscPerc,decCreditLimitOverride,dteCreditLimitExpiryDate,intPartialBackorders,bitWithholdTax,strWithholdTaxCode,strINVFormDocName,strORDFormDocName,bitMatrixType,strMatrixType,strParentCust,strValueBased,bitInvWorkflowNew,bitInvWorkflowDA,bitInvWorkflowSO,strWebsite,strRSTTerminalSync,strContact2,strSuburb,strEmailOso,intNAPrintMethod,strDelMethodCode,strField13,strField14,strField15,strField16,strFacebook,strLinkedIn,strField17,strField18,bitExclCommission,streComPassword FROM tblCustomers", con)

                    'Get data
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        ' Adds one table row per customer; an empty customers table gives a
                        ' dataset with zero rows, not Nothing.
                        Do While rdr.Read()
                            ' Rows.Add with no values appends a row with default contents; the
                            ' fields are then set by ordinal, so these indexes must match the
                            ' typed table's column order (index 12 receives decBalDue, 84 the
                            ' password).
                            Dim DR As DataRow = DS.tblEComCustomers.Rows.Add
                            ' Columns read without an IsDBNull guard are treated as never null; a
                            ' DBNull in any of them makes the conversion throw, which abandons the
                            ' whole fetch through the Catch below.
                            DR(0) = CStr(rdr("strCustName"))
                            DR(1) = CStr(rdr("strStreet1"))
                            DR(2) = CStr(rdr("strStreet2"))
                            DR(3) = CStr(rdr("strCity"))
                            DR(4) = CStr(rdr("strProvince"))
                            DR(5) = CStr(rdr("strPostal"))
                            DR(6) = CStr(rdr("strPhone"))
                            DR(7) = CStr(rdr("strCellPhone"))
                            DR(8) = CStr(rdr("strFax"))
                            DR(9) = CStr(rdr("strEmail"))
                            DR(10) = CStr(rdr("strVAT"))
                            DR(11) = CStr(rdr("strCK"))
                            DR(12) = CDec(rdr("decBalDue"))
                            DR(13) = CDec(rdr("decYTDPurch"))
                            DR(14) = CDec(rdr("decOpenOrders"))
                            DR(15) = CInt(rdr("intDelMethod"))
                            DR(16) = CBool(rdr("bitCreditCtrl"))
                            DR(17) = CDec(rdr("decCreditLimit"))
                            DR(18) = CBool(rdr("bitCreditHold"))
                            DR(19) = CBool(rdr("bitInactive"))
                            DR(20) = CDate(rdr("dteUpdated"))
                            DR(21) = CStr(rdr("strContact"))
                            DR(22) = CStr(rdr("strField1"))
                            DR(23) = CStr(rdr("strField2"))
                            DR(24) = CStr(rdr("strField3"))
                            DR(25) = CStr(rdr("strField4"))
                            DR(26) = CStr(rdr("strField5"))
                            DR(27) = CStr(rdr("strField6"))
                            DR(28) = CStr(rdr("strTaxCode"))
                            DR(29) = CDate(rdr("dteSince"))
                            DR(30) = CStr(rdr("strNotes"))
                            DR(31) = CStr(rdr("strPricelist"))
                            DR(32) = CType(rdr("uID"), Guid)
                            DR(33) = CDec(rdr("decIntRate"))
                            DR(34) = CStr(rdr("strCustDesc"))
                            DR(35) = CStr(rdr("strCountry"))
                            DR(36) = CStr(rdr("strTerm"))
                            ' A null department becomes 0. IIf evaluates both branches, which is
                            ' harmless here because reading the field twice has no side effect.
                            DR(37) = CInt(IIf(IsDBNull(rdr("intDept")) = True, 0, rdr("intDept")))
                            DR(38) = CStr(rdr("strCurrency"))
                            DR(39) = CDec(rdr("decBalDueF"))
                            DR(40) = CDec(rdr("decYTDPurchF"))
                            DR(41) = CDec(rdr("decOpenOrdersF"))
                            DR(42) = CStr(rdr("strField7"))
                            DR(43) = CStr(rdr("strField8"))
                            DR(44) = CStr(rdr("strField9"))
                            DR(45) = CStr(rdr("strField10"))
                            DR(46) = CStr(rdr("strField11"))
                            DR(47) = CStr(rdr("strField12"))
                            DR(48) = CStr(rdr("strEmailInv"))
                            DR(49) = CStr(rdr("strEmailStat"))
                            DR(50) = CStr(rdr("strCustCategory"))
                            ' Nullable text columns like this one are turned into empty strings,
                            ' so the dataset never holds DBNull for them.
                            DR(51) = CStr(IIf(IsDBNull(rdr("strCountryCode")) = True, "", rdr("strCountryCode")))
                            DR(52) = CStr(IIf(IsDBNull(rdr("strTenderType")) = True, "", rdr("strTenderType")))
                            DR(53) = CDec(rdr("decTradeDiscPerc"))
                            DR(54) = CDec(rdr("decCreditLimitOverride"))
                            DR(55) = CDate(rdr("dteCreditLimitExpiryDate"))
                            DR(56) = CInt(rdr("intPartialBackorders"))
                            DR(57) = CBool(rdr("bitWithholdTax"))
                            DR(58) = CStr(IIf(IsDBNull(rdr("strWithholdTaxCode")) = True, "", rdr("strWithholdTaxCode")))
                            DR(59) = CStr(IIf(IsDBNull(rdr("strINVFormDocName")) = True, "", rdr("strINVFormDocName")))
                            DR(60) = CStr(IIf(IsDBNull(rdr("strORDFormDocName")) = True, "", rdr("strORDFormDocName")))
                            DR(61) = CBool(rdr("bitMatrixType"))
                            DR(62) = CStr(rdr("strMatrixType"))
                            DR(63) = CStr(rdr("strParentCust"))
                            DR(64) = CStr(IIf(IsDBNull(rdr("strValueBased")) = True, "", rdr("strValueBased")))
                            DR(65) = CBool(rdr("bitInvWorkflowNew"))
                            DR(66) = CBool(rdr("bitInvWorkflowDA"))
                            DR(67) = CBool(rdr("bitInvWorkflowSO"))
                            DR(68) = CStr(rdr("strWebsite"))
                            DR(69) = CStr(rdr("strRSTTerminalSync"))
                            DR(70) = CStr(IIf(IsDBNull(rdr("strContact2")) = True, "", rdr("strContact2")))
                            DR(71) = CStr(IIf(IsDBNull(rdr("strSuburb")) = True, "", rdr("strSuburb")))
                            DR(72) = CStr(rdr("strEmailOso"))
                            DR(73) = CInt(rdr("intNAPrintMethod"))
                            DR(74) = CStr(IIf(IsDBNull(rdr("strDelMethodCode")) = True, "", rdr("strDelMethodCode")))
                            DR(75) = CStr(rdr("strField13"))
                            DR(76) = CStr(rdr("strField14"))
                            DR(77) = CStr(rdr("strField15"))
                            DR(78) = CStr(rdr("strField16"))
                            DR(79) = CStr(IIf(IsDBNull(rdr("strFacebook")) = True, "", rdr("strFacebook")))
                            DR(80) = CStr(IIf(IsDBNull(rdr("strLinkedIn")) = True, "", rdr("strLinkedIn")))
                            DR(81) = CStr(rdr("strField17"))
                            DR(82) = CStr(rdr("strField18"))
                            DR(83) = CBool(rdr("bitExclCommission"))
                            ' The stored password is handled in one of three ways: null becomes
                            ' "", encrypted text is decrypted, and plain text is copied unchanged.
                            If blnEnc = True Then
                                ' The null test comes first, so the decryption call is only ever
                                ' given a real string.
                                If IsDBNull(rdr("streComPassword")) Then
                                    DR(84) = ""
                                Else
                                    ' Passes the stored text and Ownership2017 to
                                    ' oEnc.uDecryptString; the dataset holds the decrypted value.
                                    DR(84) = oEnc.uDecryptString(CStr(rdr("streComPassword")), Ownership2017)
                                End If
                            Else
                                ' When the field is not encrypted, the stored value is copied as
                                ' is, with null mapped to "".
                                DR(84) = CStr(IIf(IsDBNull(rdr("streComPassword")) = True, "", rdr("streComPassword")))
                            End If
                        Loop
                    End Using

                Catch ex As Exception
                    ' The message is appended with a newline so the log entry ends cleanly.
                    strError &= ex.Message & Environment.NewLine
                    WriteLogEntry("FetchCustomerFile: " & strError, EventLogEntryType.Error)
                    ' Returning here still runs the Finally block and disposes the connection.
                    Return Nothing
                Finally
                    ' Closes the connection on both the success and failure paths before Using
                    ' disposes it.
                    con.Close()
                End Try
            End Using

            ' The typed dataset holds no link to the closed connection, so the caller can read it
            ' after this point.
            Return DS

        Catch ex As Exception
            ' Reached for failures outside the inner handler, such as a connection string that
            ' SqlConnection rejects; these are not logged and the result is Nothing.
            strError &= ex.Message & Environment.NewLine
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches credit control information from the customers file.
    ''' </summary>
    ''' <param name="strCon">Company connection string.</param>
    ''' <param name="Data">Request to upload specific table</param>
    ''' <returns>Customer credit control file dataset</returns>
    Private Function FetchCustomerCreditFile(ByVal strCon As String, ByVal Data() As String) As DataSet
        ' Holds exception text for the log entry, as in FetchCustomerFile.
        Dim strError As String = String.Empty

        Try
            ' Uses the same typed table as the full fetch; columns not set below keep the table's
            ' default values.
            Dim DS As New dsEComCustomers

            Using con As New SqlConnection(strCon)

                ' Any failure while opening, querying or converting is logged and turns the whole
                ' result into Nothing.
                Try
                    'Open connection
                    con.Open()

                    'Create command
                    Dim cmd As New SqlCommand("SELECT strCustName,strStreet1,strStreet2,strCity,strProvince,strPostal,strPhone,strCellPhone,strFax,strEmail,strVAT,strCK,decBalDue,decYTDPurch,decOpenOrders,intDelMethod,bitCreditCtrl,decCreditLimit,bitCreditHold,bitInactive,dteUpdated,strContact,strField1,strField2,strField3,strField4,strField5,strField6,strTaxCode,dteSince,strNotes,strPricelist,uID,decIntRate,strCustDesc,strCountry,strTerm,intDept,strCurrency,decBalDueF,decYTDPurchF,decOpenOrdersF,strField7,strField8,strField9,strField10,strField11,strField12,strEmailInv,strEmailStat,strCustCategory,strCountryCode,strTenderType,decTradeDiscPerc,decCreditLimitOverride,dteCreditLimitExpiryDate,intPartialBackorders,bitWithholdTax,strWithholdTaxCode,strINVFormDocName,strORDFormDocName,bitMatrixType,strMatrixType,strParentCust,strValueBased,bitInvWorkflowNew,bitInvWorkflowDA,bitInvWorkflowSO,strWebsite,strRSTTerminalSync,strContact2,strSuburb,strEmailOso,intNAPrintMethod,strDelMethodCode,strField13,strField14,strField15,strField16,strFacebook,strLinkedIn,strField17,strField18,bitExclCommission,streComPassword FROM tblCustomers WHERE bitCreditCtrl = 1", con)

                    'Get data
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        ' The query's WHERE clause admits only customers with bitCreditCtrl = 1,
                        ' so a company with no credit-controlled customers gets an empty table.
                        Do While rdr.Read()
                            ' Every column is selected, but each row gets only the name and credit
                            ' fields, at the same ordinals FetchCustomerFile uses (0, 16–18, 33,
                            ' 54, 55).
                            Dim DR As DataRow = DS.tblEComCustomers.Rows.Add
                            DR(0) = CStr(rdr("strCustName"))
                            DR(16) = CBool(rdr("bitCreditCtrl"))
                            DR(17) = CDec(rdr("decCreditLimit"))
                            DR(18) = CBool(rdr("bitCreditHold"))
                            DR(33) = CDec(rdr("decIntRate"))
                            DR(54) = CDec(rdr("decCreditLimitOverride"))
                            ' No null guard here: a customer under credit control with a null
                            ' expiry date makes CDate throw and abandons the fetch.
                            DR(55) = CDate(rdr("dteCreditLimitExpiryDate"))
                        Loop
                    End Using

                Catch ex As Exception
                    ' The message is appended with a newline and logged under this method's name.
                    strError &= ex.Message & Environment.NewLine
                    WriteLogEntry("FetchCustomerCreditFile: " & strError, EventLogEntryType.Error)
                    ' The Finally block still closes the connection before this Return leaves the
                    ' method.
                    Return Nothing
                Finally
                    ' Runs on both the success and failure paths before Using disposes the
                    ' connection.
                    con.Close()
                End Try
            End Using

            ' Returns the disconnected dataset holding only the credit fields for each
            ' credit-controlled customer.
            Return DS

        Catch ex As Exception
            ' Catches failures before the inner handler, such as a rejected connection string;
            ' these are not logged and the result is Nothing.
            strError &= ex.Message & Environment.NewLine
            Return Nothing
        End Try
    End Function

#End Region

End Class

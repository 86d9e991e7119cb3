' Copies customer rows from a DataSet into tblCustomers inside a caller-supplied SqlTransaction,
' skipping any row whose customer name is already stored. Each new row becomes one parameterised
' INSERT whose values come from the source row by column position. Several lookup columns are
' checked against their reference tables and replaced by a fallback value or NULL when there is no
' match. CheckFieldEncrypted is asked once per call whether the password column is stored
' encrypted, and oEnc.uEncryptString is applied to it when it is. The method commits or rolls back
' the passed transaction itself and reports failure only through the returned string.
Imports System.Data.SqlClient
Imports System.Math
Imports NorreLio
Imports NorreLio.clCommon
Imports NorreLio.clCommonFunctions

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

#Region "Encryption"

#End Region

    ''' <summary>
    ''' Returns an empty string when the work succeeds, and otherwise the exception message followed
    ''' by a newline, so callers tell success from failure by the string alone. trans must belong to
    ''' cn because every command here is enlisted in it. When the first table has rows, trans always
    ''' ends committed or rolled back and cn is closed, so neither can be reused afterwards. When
    ''' there are no rows, neither is touched beyond opening cn. Only rows of the first DataTable
    ''' are read, because NextResult is never called on the reader.
    ''' </summary>
    Private Function SaveCustomerData(ByVal myDataSet As DataSet, ByVal cn As SqlConnection, ByVal trans As SqlTransaction) As String
        ' Initialise record counter
        Dim intRecs As Integer = 0

        ' Initialise results string
        Dim sResult As String = String.Empty

        ' Try
        Try

            ' Check if cn state is closed
            If cn.State <> ConnectionState.Open Then

                ' Open cn
                cn.Open()

            End If

            ' Initialise DataSetReader
            Dim dDataReader As DataTableReader

            ' Initialise DataSetReader
            dDataReader = myDataSet.CreateDataReader

            ' Check if rows
            If dDataReader.HasRows Then

                ' Try
                Try

                    ' Check if cn state is closed
                    If cn.State <> ConnectionState.Open Then

                        ' Open cn
                        cn.Open()

                    End If

                    ' Check if encrypted
                    Dim blnEncrypted = CheckFieldEncrypted(cn, trans)

                    ' Loop through DataReader
                    While dDataReader.Read

                        ' Check for existing item
                        Dim cmd1 = New SqlCommand("SELECT COUNT(strCustName) FROM tblCustomers WHERE strCustName = @SQstrCustName", cn, trans)
                        ' The customer name in column 0 is the duplicate key, and CStr requires it
                        ' to hold a string rather than DBNull. The count runs inside the same
                        ' transaction, so it also sees names inserted earlier in this loop, and a
                        ' second source row with the same name is skipped.
                        cmd1.Parameters.AddWithValue("@SQstrCustName", CStr(dDataReader(0)))
                        ' A count above zero means the customer already exists, so that source row
                        ' is passed over entirely and the stored record is not updated.
                        Dim iCountExist As Integer = CInt(cmd1.ExecuteScalar())

                        ' Check if product doesn't exist
                        If iCountExist = 0 Then

                            ' Initialise select command
                            Dim cmd As SqlCommand = New SqlCommand("INSERT INTO tblCustomers " &
                                                               "(strCustName,strStreet1,strStreet2,strCity,strProvince,strPostal,strPhone,strCellPhone,strFax,strEmail,strVAT,strCK," &
                                                               "decBalDue,decYTDPurch,decOpenOrders,intDelMethod,bitCreditCtrl,decCreditLimit,bitCreditHold,bitInactive,dteUpdated,strContact,strField1,strField2,strField3,strField4,strField5,strField6,strTaxCode,dteSince," &
                                                               "strNotes,strPricelist,uID,decIntRate,strCustDesc,strCountry,strTerm,intDept,strCurrency,decBalDueF,decYTDPurchF,decOpenOrdersF," &
                                                               "strField7,strField8,strField9,strField10,strField11,strField12,strEmailInv,strEmailStat,strCustCategory,strCountryCode,strTenderType,decTradeDiscPerc,decCreditLimitOverride,dteCreditLimitExpiryDate,intPartialBackorders,bitWithholdTax,strWithholdTaxCode," &
                                                               "strINVFormDocName,strORDFormDocName,bitMatrixType,strMatrixType,strParentCust,strValueBased,bitInvWorkflowNew,bitInvWorkflowDA,bitInvWorkflowSO,strWebsite,strRSTTerminalSync,strContact2,strSuburb,strEmailOso,intNAPrintMethod,strDelMethodCode,strField13,strField14,strField15,strField16,strFacebook,strLinkedIn,strField17,strField18,bitExclCommission,streComPassword,dteRowUpdated,geoCoord,intGLNumberAR,intGLNumberDeposit,imgPicture)" &
                                                               " VALUES " &
                                                               "(@SQstrCustName,@SQstrStreet1,@SQstrStreet2,@SQstrCity,@SQstrProvince,@SQstrPostal,@SQstrPhone,@SQstrCellPhone,@SQstrFax,@SQstrEmail,@SQstrVAT,@SQstrCK," &
                                                               "@SQdecBalDue,@SQdecYTDPurch,@SQdecOpenOrders,@SQintDelMethod,@SQbitCreditCtrl,@SQdecCreditLimit,@SQbitCreditHold,@SQbitInactive,@SQdteUpdated,@SQstrContact,@SQstrField1,@SQstrField2,@SQstrField3,@SQstrField4,@SQstrField5,@SQstrField6,@SQstrTaxCode,@SQdteSince," &
                                                               "@SQstrNotes,@SQstrPricelist,@SQuID,@SQdecIntRate,@SQstrCustDesc,@SQstrCountry,@SQstrTerm,@SQintDept,@SQstrCurrency,@SQdecBalDueF,@SQdecYTDPurchF,@SQdecOpenOrdersF," &
                                                               "@SQstrField7,@SQstrField8,@SQstrField9,@SQstrField10,@SQstrField11,@SQstrField12,@SQstrEmailInv,@SQstrEmailStat,@SQstrCustCategory,@SQstrCountryCode,@SQstrTenderType,@SQdecTradeDiscPerc,@SQdecCreditLimitOverride,@SQdteCreditLimitExpiryDate,@SQintPartialBackorders,@SQbitWithholdTax,@SQstrWithholdTaxCode," &
                                                               "@SQstrINVFormDocName,@SQstrORDFormDocName,@SQbitMatrixType,@SQstrMatrixType,@SQstrParentCust,@SQstrValueBased,@SQbitInvWorkflowNew,@SQbitInvWorkflowDA,@SQbitInvWorkflowSO,@SQstrWebsite,@SQstrRSTTerminalSync,@SQstrContact2,@SQstrSuburb,@SQstrEmailOso,@SQintNAPrintMethod,@SQstrDelMethodCode,@SQstrField13,@SQstrField14,@SQstrField15,@SQstrField16,@SQstrFacebook,@SQstrLinkedIn,@SQstrField17,@SQstrField18,@SQbitExclCommission,@SQstreComPassword,GETDATE(),NULL,NULL,NULL,NULL)", cn, trans)
                            cmd.Parameters.Clear()

                            ' Source columns are bound by ordinal, so the DataSet's column order
                            ' must match this layout. Ordinals 12, 14, 16 to 20, 33, 39, 54 and 55
                            ' are never read, because their targets are filled below with
                            ' constants or the current time.
                            cmd.Parameters.AddWithValue("@SQstrCustName", dDataReader(0))
                            cmd.Parameters.AddWithValue("@SQstrStreet1", dDataReader(1))
                            cmd.Parameters.AddWithValue("@SQstrStreet2", dDataReader(2))
                            cmd.Parameters.AddWithValue("@SQstrCity", dDataReader(3))
                            cmd.Parameters.AddWithValue("@SQstrProvince", dDataReader(4))
                            cmd.Parameters.AddWithValue("@SQstrPostal", dDataReader(5))
                            cmd.Parameters.AddWithValue("@SQstrPhone", dDataReader(6))
                            cmd.Parameters.AddWithValue("@SQstrCellPhone", dDataReader(7))
                            cmd.Parameters.AddWithValue("@SQstrFax", dDataReader(8))
                            cmd.Parameters.AddWithValue("@SQstrEmail", dDataReader(9))
                            cmd.Parameters.AddWithValue("@SQstrVAT", dDataReader(10))
                            cmd.Parameters.AddWithValue("@SQstrCK", dDataReader(11))
                            ' Balance due and open orders start at zero whatever the source row
                            ' holds, while year-to-date purchases are copied from column 13.
                            cmd.Parameters.AddWithValue("@SQdecBalDue", 0)
                            cmd.Parameters.AddWithValue("@SQdecYTDPurch", dDataReader(13))
                            cmd.Parameters.AddWithValue("@SQdecOpenOrders", 0)
                            cmd.Parameters.AddWithValue("@SQintDelMethod", dDataReader(15))
                            ' Credit control, credit limit, credit hold and the inactive flag are
                            ' reset, so every inserted customer starts active with no credit
                            ' restriction.
                            cmd.Parameters.AddWithValue("@SQbitCreditCtrl", False)
                            cmd.Parameters.AddWithValue("@SQdecCreditLimit", 0)
                            cmd.Parameters.AddWithValue("@SQbitCreditHold", False)
                            cmd.Parameters.AddWithValue("@SQbitInactive", 0)
                            ' dteUpdated takes the client clock through Date.Now, while
                            ' dteRowUpdated in the SQL text uses the server's GETDATE(), so the
                            ' two can differ if the clocks do.
                            cmd.Parameters.AddWithValue("@SQdteUpdated", Date.Now)
                            cmd.Parameters.AddWithValue("@SQstrContact", dDataReader(21))
                            cmd.Parameters.AddWithValue("@SQstrField1", dDataReader(22))
                            cmd.Parameters.AddWithValue("@SQstrField2", dDataReader(23))
                            cmd.Parameters.AddWithValue("@SQstrField3", dDataReader(24))
                            cmd.Parameters.AddWithValue("@SQstrField4", dDataReader(25))
                            cmd.Parameters.AddWithValue("@SQstrField5", dDataReader(26))
                            cmd.Parameters.AddWithValue("@SQstrField6", dDataReader(27))

                            ' Check for existing item
                            Dim cmd5 = New SqlCommand("SELECT Count(*) FROM tblTaxCodes WHERE strTaxCode = @SQstrTaxCode", cn, trans)
                            ' Each lookup below follows one pattern. It counts matching rows in
                            ' the reference table under the same transaction, keeps the source
                            ' value if the count is above zero, and otherwise binds a fallback.
                            ' Here, a tax code not found in tblTaxCodes is stored as "01".
                            cmd5.Parameters.AddWithValue("@SQstrTaxCode", dDataReader(28))
                            Dim iExistingTax As Integer = CInt(cmd5.ExecuteScalar())

                            If iExistingTax > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrTaxCode", dDataReader(28))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrTaxCode", "01")
                            End If

                            cmd.Parameters.AddWithValue("@SQdteSince", dDataReader(29))
                            cmd.Parameters.AddWithValue("@SQstrNotes", dDataReader(30))

                            ' Check for existing item
                            Dim cmd6 = New SqlCommand("SELECT Count(*) FROM tblPriceData WHERE strPricelist = @SQstrPricelist", cn, trans)
                            ' A price list missing from tblPriceData is replaced by "REGULAR". Any
                            ' matching row counts, however many price rows share the name.
                            cmd6.Parameters.AddWithValue("@SQstrPricelist", dDataReader(31))
                            Dim iExistingPrice As Integer = CInt(cmd6.ExecuteScalar())

                            If iExistingPrice > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrPricelist", dDataReader(31))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrPricelist", "REGULAR")
                            End If

                            ' uID is copied from column 32 unchanged, while the interest rate in
                            ' column 33 is ignored and set to zero.
                            cmd.Parameters.AddWithValue("@SQuID", dDataReader(32))
                            cmd.Parameters.AddWithValue("@SQdecIntRate", 0)
                            cmd.Parameters.AddWithValue("@SQstrCustDesc", dDataReader(34))
                            cmd.Parameters.AddWithValue("@SQstrCountry", dDataReader(35))

                            ' Check for existing item
                            Dim cmd7 = New SqlCommand("SELECT Count(*) FROM tblTerms WHERE strTerm = @SQstrTerm", cn, trans)
                            ' A term not found in tblTerms is replaced by the literal "30 Days
                            ' From Invoice", so that text must exist as a usable term for the
                            ' inserted row to make sense.
                            cmd7.Parameters.AddWithValue("@SQstrTerm", dDataReader(36))
                            Dim iExistingTerm As Integer = CInt(cmd7.ExecuteScalar())

                            If iExistingTerm > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrTerm", dDataReader(36))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrTerm", "30 Days From Invoice")
                            End If


                            ' A department of 0 is treated as no department and stored as NULL
                            ' without querying tblDepartments. Any other number is kept only if
                            ' tblDepartments contains it, and otherwise is also stored as NULL.
                            If dDataReader(37) = 0 Then
                                cmd.Parameters.AddWithValue("@SQintDept", DBNull.Value)
                            Else
                                ' Check for existing item
                                Dim cmd8 = New SqlCommand("SELECT Count(*) FROM tblDepartments WHERE intDept = @SQintDept", cn, trans)
                                cmd8.Parameters.AddWithValue("@SQintDept", dDataReader(37))
                                Dim iExistingDept As Integer = CInt(cmd8.ExecuteScalar())

                                If iExistingDept > 0 Then
                                    cmd.Parameters.AddWithValue("@SQintDept", dDataReader(37))
                                Else
                                    cmd.Parameters.AddWithValue("@SQintDept", DBNull.Value)
                                End If

                            End If

                            ' Check for existing item
                            Dim cmd9 = New SqlCommand("SELECT Count(*) FROM tblCurrency WHERE strCurrency = @SQstrCurrency", cn, trans)
                            ' The currency is kept when it is found in tblCurrency. Otherwise the
                            ' home currency is substituted below, rather than a fixed literal.
                            cmd9.Parameters.AddWithValue("@SQstrCurrency", dDataReader(38))
                            Dim iExistingCurr As Integer = CInt(cmd9.ExecuteScalar())

                            If iExistingCurr > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrCurrency", dDataReader(38))
                            Else
                                ' The substitute is the first tblCurrency row flagged bitHome=1.
                                ' The query has no ORDER BY, so if several rows are flagged, which
                                ' one is returned is not fixed.
                                Dim strCurrency = New SqlCommand("SELECT top 1 strCurrency FROM tblCurrency where bitHome=1", cn, trans)
                                Dim record As String = CStr(strCurrency.ExecuteScalar())
                                cmd.Parameters.AddWithValue("@SQstrCurrency", record)
                            End If

                            cmd.Parameters.AddWithValue("@SQdecBalDueF", 0)
                            ' Only the foreign balance due is reset to zero. Foreign year-to-date
                            ' purchases and foreign open orders come from columns 40 and 41.
                            cmd.Parameters.AddWithValue("@SQdecYTDPurchF", dDataReader(40))
                            cmd.Parameters.AddWithValue("@SQdecOpenOrdersF", dDataReader(41))
                            cmd.Parameters.AddWithValue("@SQstrField7", dDataReader(42))
                            cmd.Parameters.AddWithValue("@SQstrField8", dDataReader(43))
                            cmd.Parameters.AddWithValue("@SQstrField9", dDataReader(44))
                            cmd.Parameters.AddWithValue("@SQstrField10", dDataReader(45))
                            cmd.Parameters.AddWithValue("@SQstrField11", dDataReader(46))
                            cmd.Parameters.AddWithValue("@SQstrField12", dDataReader(47))
                            cmd.Parameters.AddWithValue("@SQstrEmailInv", dDataReader(48))
                            cmd.Parameters.AddWithValue("@SQstrEmailStat", dDataReader(49))

                            ' Check for existing item
                            Dim cmd10 = New SqlCommand("SELECT Count(*) FROM tblCustomerCat WHERE strCustCategory = @SQstrCustCategory", cn, trans)
                            ' A category not found in tblCustomerCat is stored as "DEFAULT".
                            cmd10.Parameters.AddWithValue("@SQstrCustCategory", dDataReader(50))
                            Dim iExistingCat As Integer = CInt(cmd10.ExecuteScalar())

                            If iExistingCat > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrCustCategory", dDataReader(50))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrCustCategory", "DEFAULT")
                            End If

                            ' A blank or whitespace-only country code skips the lookup and goes in
                            ' as NULL, as does a code not found in tblCountries. Unlike the
                            ' lookups above, no substitute value is used. CStr needs a string
                            ' here, not DBNull.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(51))) Then
                                ' Check for existing item
                                Dim cmd11 = New SqlCommand("SELECT Count(*) FROM tblCountries WHERE strCountryCode = @SQstrCountryCode", cn, trans)
                                cmd11.Parameters.AddWithValue("@SQstrCountryCode", dDataReader(51))
                                Dim iExistingCountry As Integer = CInt(cmd11.ExecuteScalar())

                                If iExistingCountry > 0 Then
                                    cmd.Parameters.AddWithValue("@SQstrCountryCode", dDataReader(51))
                                Else
                                    cmd.Parameters.AddWithValue("@SQstrCountryCode", DBNull.Value)
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@SQstrCountryCode", DBNull.Value)
                            End If

                            ' Tender type treats blank and unknown values differently. A blank
                            ' source becomes NULL, but a non-blank name absent from the strName
                            ' column of tblTenderTypes is replaced by "On Account".
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(52))) Then
                                ' Check for existing item
                                Dim cmd12 = New SqlCommand("SELECT Count(*) FROM tblTenderTypes WHERE strName = @SQstrTenderType", cn, trans)
                                cmd12.Parameters.AddWithValue("@SQstrTenderType", dDataReader(52))
                                Dim iExistingTenderType As Integer = CInt(cmd12.ExecuteScalar())

                                If iExistingTenderType > 0 Then
                                    cmd.Parameters.AddWithValue("@SQstrTenderType", dDataReader(52))
                                Else
                                    cmd.Parameters.AddWithValue("@SQstrTenderType", "On Account")
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@SQstrTenderType", DBNull.Value)
                            End If

                            ' Trade discount, the partial backorder setting and the withhold-tax
                            ' flag are copied as they are. The credit limit override is zeroed and
                            ' its expiry date is set to the current client time.
                            cmd.Parameters.AddWithValue("@SQdecTradeDiscPerc", dDataReader(53))
                            cmd.Parameters.AddWithValue("@SQdecCreditLimitOverride", 0)
                            cmd.Parameters.AddWithValue("@SQdteCreditLimitExpiryDate", Date.Now)
                            cmd.Parameters.AddWithValue("@SQintPartialBackorders", dDataReader(56))
                            cmd.Parameters.AddWithValue("@SQbitWithholdTax", dDataReader(57))

                            ' From here on, optional text columns use String.IsNullOrWhiteSpace so
                            ' that NULL is stored instead of an empty or whitespace string. These
                            ' columns get no reference-table check.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(58))) Then
                                cmd.Parameters.AddWithValue("@SQstrWithholdTaxCode", dDataReader(58))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrWithholdTaxCode", DBNull.Value)
                            End If

                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(59))) Then
                                cmd.Parameters.AddWithValue("@SQstrINVFormDocName", dDataReader(59))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrINVFormDocName", DBNull.Value)
                            End If

                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(60))) Then
                                cmd.Parameters.AddWithValue("@SQstrORDFormDocName", dDataReader(60))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrORDFormDocName", DBNull.Value)
                            End If

                            ' The matrix flag in column 61 is copied as it is, independent of
                            ' whether the matrix type below is found.
                            cmd.Parameters.AddWithValue("@SQbitMatrixType", dDataReader(61))

                            ' Check for existing item
                            Dim cmd13 = New SqlCommand("SELECT Count(*) FROM tblTradeDiscMatrix WHERE strMatrixType = @SQstrMatrixType", cn, trans)
                            ' A matrix type not found in tblTradeDiscMatrix is stored as
                            ' "DEFAULT".
                            cmd13.Parameters.AddWithValue("@SQstrMatrixType", dDataReader(62))
                            Dim iExistingMatrix As Integer = CInt(cmd13.ExecuteScalar())

                            If iExistingMatrix > 0 Then
                                cmd.Parameters.AddWithValue("@SQstrMatrixType", dDataReader(62))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrMatrixType", "DEFAULT")
                            End If

                            ' The parent customer is copied without checking that it exists in
                            ' tblCustomers. An empty string in the source stays an empty string.
                            cmd.Parameters.AddWithValue("@SQstrParentCust", dDataReader(63))

                            ' A value-based code goes in as NULL when it is blank or not found in
                            ' tblValueBased, with no substitute.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(64))) Then
                                ' Check for existing item
                                Dim cmd14 = New SqlCommand("SELECT Count(*) FROM tblValueBased WHERE strValueBased = @SQstrValueBased", cn, trans)
                                cmd14.Parameters.AddWithValue("@SQstrValueBased", dDataReader(64))
                                Dim iExistingVBased As Integer = CInt(cmd14.ExecuteScalar())

                                If iExistingVBased > 0 Then
                                    cmd.Parameters.AddWithValue("@SQstrValueBased", dDataReader(64))
                                Else
                                    cmd.Parameters.AddWithValue("@SQstrValueBased", DBNull.Value)
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@SQstrValueBased", DBNull.Value)
                            End If

                            ' The three workflow flags and the website and terminal-sync values
                            ' are copied from columns 65 to 69 without change.
                            cmd.Parameters.AddWithValue("@SQbitInvWorkflowNew", dDataReader(65))
                            cmd.Parameters.AddWithValue("@SQbitInvWorkflowDA", dDataReader(66))
                            cmd.Parameters.AddWithValue("@SQbitInvWorkflowSO", dDataReader(67))
                            cmd.Parameters.AddWithValue("@SQstrWebsite", dDataReader(68))
                            cmd.Parameters.AddWithValue("@SQstrRSTTerminalSync", dDataReader(69))

                            ' The second contact and the suburb are stored as NULL when blank, so
                            ' an empty string never reaches these two columns.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(70))) Then
                                cmd.Parameters.AddWithValue("@SQstrContact2", dDataReader(70))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrContact2", DBNull.Value)
                            End If

                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(71))) Then
                                cmd.Parameters.AddWithValue("@SQstrSuburb", dDataReader(71))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrSuburb", DBNull.Value)
                            End If

                            cmd.Parameters.AddWithValue("@SQstrEmailOso", dDataReader(72))
                            ' The print method in column 73 is copied as it is. It has no lookup,
                            ' unlike the delivery method code that follows.
                            cmd.Parameters.AddWithValue("@SQintNAPrintMethod", dDataReader(73))

                            ' A delivery method code goes in as NULL when it is blank or not found
                            ' in tblDeliveryMethods. The separate intDelMethod value from column
                            ' 15 is copied without any check.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(74))) Then
                                ' Check for existing item
                                Dim cmd15 = New SqlCommand("SELECT Count(*) FROM tblDeliveryMethods WHERE strDelMethodCode = @SQstrDelMethodCode", cn, trans)
                                cmd15.Parameters.AddWithValue("@SQstrDelMethodCode", dDataReader(74))
                                Dim iExistingDelMeth As Integer = CInt(cmd15.ExecuteScalar())

                                If iExistingDelMeth > 0 Then
                                    cmd.Parameters.AddWithValue("@SQstrDelMethodCode", dDataReader(74))
                                Else
                                    cmd.Parameters.AddWithValue("@SQstrDelMethodCode", DBNull.Value)
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@SQstrDelMethodCode", DBNull.Value)
                            End If

                            ' Fields 13 to 16 are copied without blank handling, so an empty
                            ' source string is stored as an empty string, not NULL.
                            cmd.Parameters.AddWithValue("@SQstrField13", dDataReader(75))
                            cmd.Parameters.AddWithValue("@SQstrField14", dDataReader(76))
                            cmd.Parameters.AddWithValue("@SQstrField15", dDataReader(77))
                            cmd.Parameters.AddWithValue("@SQstrField16", dDataReader(78))

                            ' Facebook and LinkedIn values are stored as NULL when blank.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(79))) Then
                                cmd.Parameters.AddWithValue("@SQstrFacebook", dDataReader(79))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrFacebook", DBNull.Value)
                            End If

                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(80))) Then
                                cmd.Parameters.AddWithValue("@SQstrLinkedIn", dDataReader(80))
                            Else
                                cmd.Parameters.AddWithValue("@SQstrLinkedIn", DBNull.Value)
                            End If

                            cmd.Parameters.AddWithValue("@SQstrField17", dDataReader(81))
                            cmd.Parameters.AddWithValue("@SQstrField18", dDataReader(82))
                            ' Fields 17 and 18 and the commission exclusion flag are copied as
                            ' they are, completing the bound parameters before the password.
                            cmd.Parameters.AddWithValue("@SQbitExclCommission", dDataReader(83))

                            ' The password in column 84 is stored as NULL when blank. Otherwise
                            ' its stored form depends on blnEncrypted, which was read once before
                            ' the loop, so every row in one call is written the same way.
                            If Not String.IsNullOrWhiteSpace(CStr(dDataReader(84))) Then
                                If blnEncrypted Then
                                    ' The plain text is passed with Ownership2017 to
                                    ' oEnc.uEncryptString, and only the returned string is bound,
                                    ' so the plain value is not written in this branch.
                                    Dim strEncryption = oEnc.uEncryptString(CStr(dDataReader(84)), Ownership2017)
                                    cmd.Parameters.AddWithValue("@SQstreComPassword", strEncryption)
                                Else
                                    cmd.Parameters.AddWithValue("@SQstreComPassword", dDataReader(84))
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@SQstreComPassword", DBNull.Value)
                            End If

                            'Execute query
                            cmd.ExecuteNonQuery()

                            ' Increment counter
                            intRecs = intRecs + 1

                        End If

                    End While

                    ' The commit runs once after the loop, so the batch is all or nothing. An
                    ' exception on any row, from a lookup, a cast or the insert, goes to the catch
                    ' and rolls back rows already inserted in this call.
                    trans.Commit()

                    ' Catch error
                Catch e As Exception

                    ' The rollback has its own Try so that a failing rollback cannot replace the
                    ' original error. The message of e is what gets returned.
                    Try
                        If Not trans Is Nothing Then
                            ' rollback transaction 
                            trans.Rollback()
                        End If
                    Catch ex As Exception
                    End Try
                    ' sResult is still empty at this point, so the result is just the message and
                    ' a newline. Exit Function still runs the Finally block, which closes cn.
                    sResult = sResult + e.Message + Environment.NewLine
                    SaveCustomerData = sResult
                    Exit Function

                Finally
                    ' Closing runs on both the commit path and the error path. Errors from Close
                    ' are swallowed so they cannot replace the result already chosen.
                    Try
                        ' check if cn is open
                        If cn.State <> ConnectionState.Closed Then
                            ' close cn
                            cn.Close()
                        End If

                    Catch ex As Exception
                        ' ignore exception
                    End Try
                End Try

            End If

        Catch e As Exception
            ' This handler catches failures outside the transaction block, such as opening cn or
            ' creating the reader. The transaction is not rolled back on this path.
            sResult = sResult + e.Message + Environment.NewLine
            SaveCustomerData = sResult
            Exit Function
        End Try

        ' Reached on success and when the first table has no rows. Both return an empty string, as
        ' does a batch in which every row was skipped as an existing customer.
        SaveCustomerData = sResult

    End Function

End Class

' Loads and saves one user's program options, or a shared default set, as name/value rows in the
' tblUsersSets table, and exposes them as public fields and range-checked properties. The
' constructor stores the connection, user name and default flag, then calls ReLoadSettings at
' once. ReLoadSettings reads every row for that identity and copies each recognised setting into
' its field. SaveSettingsOnAppClose writes the in-memory values back in one transaction: it
' deletes the identity's rows, then inserts one row per setting. Both methods open the connection
' only when it is not already open, and close only a connection they opened themselves.
Imports System.Data.SqlClient

Namespace NorreLio.Obberen.Common.Settings
    ''' <summary>
    ''' An instance is tied to one connection and one identity (a named user or the default set) for
    ''' its whole life. strUserName and blnDefaultUser are set only in the constructor, so working
    ''' with a different user needs a new instance.
    ''' </summary>
    Public Class clUserSet

#Region "Members"
        ''' <summary>
        ''' Connection supplied by the caller and shared by both methods. Its state on entry decides
        ''' whether a method opens and later closes it.
        ''' </summary>
        Dim cn As SqlConnection
        ''' <summary>
        ''' Empty or Nothing is allowed only when blnDefaultUser is True. Len returns 0 for both, so
        ''' the guard in the load and save methods rejects either one.
        ''' </summary>
        Private strUserName As String
        ''' <summary>
        ''' When True, rows are selected, deleted and inserted with a NULL user name rather than by
        ''' name, and strUserName is not used in any SQL.
        ''' </summary>
        Private blnDefaultUser As Boolean
#End Region

#Region "Options"

        ''' <summary>
        ''' Each public field keeps its initial value until ReLoadSettings finds a row with the same
        ''' setting name. Unlike the properties further down, these fields have no range checks.
        ''' </summary>
        Public SalesDocFormAll As Boolean = False

        ''' <summary>
        ''' Day counts are kept in the integer column (reader index 3) and pass through load and
        ''' save unchanged.
        ''' </summary>
        Public DaysAPBRS As Integer = 365
        Public DaysARBRS As Integer = 365

        Public DaysVendAged As Integer = 0
        Public DaysCustAged As Integer = 0

        Public DaysCustStat As Integer = 30

        ''' <summary>
        ''' Copy counts are not validated, so 0 or a negative count round-trips to the table
        ''' unchanged.
        ''' </summary>
        Public NoPurchCopies As Integer = 1

        Public NoSalesCopies As Integer = 1

        ''' <summary>
        ''' Sort flags, like SalesDocFormAll, use the bit column (index 6) rather than the integer
        ''' column.
        ''' </summary>
        Public CustomerSortName As Boolean = False
        Public VendorSortName As Boolean = False


        ''' <summary>
        ''' Location and department selections are kept as text in the string column (index 2). If
        ''' the user never chose a value, the placeholder defaults are saved as ordinary strings.
        ''' </summary>
        Public PickTicketLoc As String = "<<ALL Locations>>"
        Public PrintPickTicketLoc As String = "<<ALL Locations>>"
        Public StockPickLoc As String = "<<ALL Locations>>"
        Public GRVLoc As String = "<<ALL Locations>>"

        Public PickTicketDept As String = "<<ALL Departments>>"
        Public PrintPickTicketDept As String = "<<ALL Departments>>"
        Public StockPickDept As String = "<<ALL Departments>>"
        Public GRVDept As String = "<<ALL Departments>>"

        ''' <summary>
        ''' Both modes default to Combined and are saved to and loaded from the integer column.
        ''' </summary>
        Public PurchEntryMode As mEnums.PL_PurchSalesModeType = mEnums.PL_PurchSalesModeType.Combined
        Public SalesEntryMode As mEnums.PL_PurchSalesModeType = mEnums.PL_PurchSalesModeType.Combined

#End Region

#Region " ========================== CREATE / DELETE U S E R   S E T T I N G S ============================= "

        ''' <summary>
        ''' Because it loads immediately, New throws ArgumentException when DefaultUser is False and
        ''' UserName is empty. Any database error from the load also propagates out of New. The
        ''' connection object is stored, not copied, so the caller and this instance share its open
        ''' state.
        ''' </summary>
        Public Sub New(ByRef Connection As SqlConnection, ByVal DefaultUser As Boolean, Optional ByVal UserName As String = "")
            cn = Connection
            strUserName = UserName
            blnDefaultUser = DefaultUser

            Call ReLoadSettings()

        End Sub

#End Region

#Region " ================== R E A D   S E T T I N G S   F R O M   DataBase =========================== "

        ' Description: Procedure for Read Settings Values from Users Settings tables.
        ' Inputs: User Name or Default User,
        Public Sub ReLoadSettings()

            ' This check runs before any database work: a named user needs a non-empty name.
            ' Nothing and an empty string both have Len 0 and throw here.
            If Not blnDefaultUser And Len(strUserName) = 0 Then
                Throw New System.ArgumentException("User Settings - User Name not provided and default user not selected.")
            End If

            ' Records whether this call opened the connection. The Finally block then closes only
            ' a connection it opened and leaves a caller's open connection as it found it.
            Dim blnClsConnection As Boolean = False

            Try

#Region "Open Connection."

                ' Any state other than Open leads to Open being called here. An already open
                ' connection is reused as it is.
                If cn.State <> ConnectionState.Open Then
                    cn.Open()
                    blnClsConnection = True
                End If

#End Region

                Dim cmd As New SqlCommand
                cmd.Connection = cn

                ' Named users are matched through a parameter. The default set is the rows whose
                ' user name is NULL, which needs IS NULL because a comparison with = NULL never
                ' matches in SQL.
                If Not blnDefaultUser Then
                    cmd.CommandText = "SELECT * FROM tblUsersSets WHERE strUserName = @SQUserID"
                    cmd.Parameters.AddWithValue("@SQUserID", strUserName)
                Else
                    cmd.CommandText = "SELECT * FROM tblUsersSets WHERE strUserName IS NULL"
                End If

                ' Read Data
                Using rs As SqlDataReader = cmd.ExecuteReader()
                    ' Rows are handled in reader order, so if two rows share a setting name the
                    ' later one wins. Names with no branch below are skipped. Nothing is reset
                    ' before the loop, so a setting with no row keeps its current field value,
                    ' including a value changed since the last load.
                    While rs.Read

                        ' Column positions follow the insert order used by SaveSettingsOnAppClose:
                        ' 0 user name, 1 setting name, 2 string, 3 integer, 4 decimal, 5 date, 6
                        ' bit. SELECT * returns columns in table order, so reordering the table's
                        ' columns would shift every index used here.
                        Dim strSettingName As String = rs(1)

                        ' StrComp returns 0 for equal strings. It follows the project's Option
                        ' Compare setting, so under Binary the stored names must match these
                        ' literals in exact case.
                        If (StrComp(strSettingName, "SalesDocFormAll") = 0) Then
                            ' Boolean settings come from the bit column through CBool.
                            SalesDocFormAll = CBool(rs(6))
                        ElseIf StrComp(strSettingName, "DaysAPBRS") = 0 Then
                            ' Integer values are assigned from index 3 by implicit conversion. A
                            ' NULL in that column raises an exception and ends the load, leaving
                            ' the remaining rows unread.
                            DaysAPBRS = rs(3)
                        ElseIf StrComp(strSettingName, "DaysARBRS") = 0 Then
                            DaysARBRS = rs(3)

                        ElseIf StrComp(strSettingName, "DaysVendAged") = 0 Then
                            DaysVendAged = rs(3)
                        ElseIf StrComp(strSettingName, "DaysCustAged") = 0 Then
                            DaysCustAged = rs(3)
                        ElseIf StrComp(strSettingName, "DaysCustStat") = 0 Then
                            DaysCustStat = rs(3)
                        ElseIf StrComp(strSettingName, "NoPurchCopies") = 0 Then
                            NoPurchCopies = rs(3)
                        ElseIf StrComp(strSettingName, "NoSalesCopies") = 0 Then
                            NoSalesCopies = rs(3)

                        ElseIf StrComp(strSettingName, "m_PurchVendSearch") = 0 Then
                            ' The m_ settings write the private backing fields directly and skip
                            ' the property setters, so a negative stored value is kept as read.
                            ' The property getters still return it as 0.
                            m_PurchVendSearch = rs(3)
                        ElseIf StrComp(strSettingName, "m_PurchPayVia") = 0 Then
                            ' A NULL string column cannot convert to String and throws. This Try
                            ' turns that case into the On Account default instead of ending the
                            ' load.
                            Try
                                m_PurchPayVia = rs(2)
                            Catch ex As Exception
                                m_PurchPayVia = "On Account"
                            End Try
                        ElseIf StrComp(strSettingName, "m_PurchTrans") = 0 Then
                            m_PurchTrans = rs(3)

                        ElseIf StrComp(strSettingName, "m_SalesDocForm") = 0 Then
                            m_SalesDocForm = rs(3)
                        ElseIf StrComp(strSettingName, "m_SalesCustSearch") = 0 Then
                            m_SalesCustSearch = rs(3)
                        ElseIf StrComp(strSettingName, "m_SalesPayVia") = 0 Then
                            Try
                                m_SalesPayVia = rs(2)
                            Catch ex As Exception
                                m_SalesPayVia = "On Account"
                            End Try
                        ElseIf StrComp(strSettingName, "m_SalesTrans") = 0 Then
                            m_SalesTrans = rs(3)
                        ElseIf StrComp(strSettingName, "PurchEntryMode") = 0 Then
                            ' The stored integer becomes the enum by implicit conversion. An
                            ' integer that matches no enum member is still accepted as it is.
                            PurchEntryMode = rs(3)
                        ElseIf StrComp(strSettingName, "SalesEntryMode") = 0 Then
                            SalesEntryMode = rs(3)
                        ElseIf StrComp(strSettingName, "CustomerSortName") = 0 Then
                            CustomerSortName = CBool(rs(6))
                        ElseIf StrComp(strSettingName, "VendorSortName") = 0 Then
                            VendorSortName = CBool(rs(6))

                        ElseIf StrComp(strSettingName, "QuoteSystemForm") = 0 Then
                            ' Unlike the m_ settings above, these four go through their property
                            ' setters, so a negative value from the table is stored as 0.
                            QuoteSystemForm = rs(3)
                        ElseIf StrComp(strSettingName, "SalesOrderDocForm") = 0 Then
                            SalesOrderDocForm = rs(3)
                        ElseIf StrComp(strSettingName, "SalesQuoteDocForm") = 0 Then
                            SalesQuoteDocForm = rs(3)
                        ElseIf StrComp(strSettingName, "CreditRequestDocForm") = 0 Then
                            CreditRequestDocForm = rs(3)

                        ElseIf StrComp(strSettingName, "PickTicketLoc") = 0 Then
                            ' Location and department text comes from index 2. Unlike the pay-via
                            ' settings, these assignments have no Try around them, so a NULL here
                            ' raises and stops the load.
                            PickTicketLoc = rs(2)
                        ElseIf StrComp(strSettingName, "PickTicketDept") = 0 Then
                            PickTicketDept = rs(2)
                        ElseIf StrComp(strSettingName, "PrintPickTicketLoc") = 0 Then
                            PrintPickTicketLoc = rs(2)
                        ElseIf StrComp(strSettingName, "PrintPickTicketDept") = 0 Then
                            PrintPickTicketDept = rs(2)

                        ElseIf StrComp(strSettingName, "StockPickLoc") = 0 Then
                            StockPickLoc = rs(2)
                        ElseIf StrComp(strSettingName, "StockPickDept") = 0 Then
                            StockPickDept = rs(2)

                        ElseIf StrComp(strSettingName, "GRVLoc") = 0 Then
                            GRVLoc = rs(2)
                        ElseIf StrComp(strSettingName, "GRVDept") = 0 Then
                            GRVDept = rs(2)
                        End If


                    End While
                    rs.Close()
                End Using

            Catch ex As Exception
                ' Failures reach the caller after the Finally block has run. Fields already set
                ' from rows read before the failure keep their new values, so the object can be
                ' left partly reloaded.
                Throw ex
            Finally

                ' Close Connection.
                If blnClsConnection Then
                    ' Errors while closing are ignored, so they cannot replace an exception
                    ' already in flight or fail an otherwise successful load.
                    Try
                        If cn.State <> ConnectionState.Closed Then
                            cn.Close()
                        End If
                    Catch
                    End Try
                End If

            End Try
        End Sub

#End Region

#Region "Save Settings on App Close"
        ''' <summary>
        ''' Replaces the stored rows for this identity with the current field values. The delete and
        ''' all inserts share one transaction: either the whole new set is committed, or a failure
        ''' rolls back and the previous rows stay in place.
        ''' </summary>
        Public Sub SaveSettingsOnAppClose()

            ' Same guard as the load, checked before the connection is touched, so nothing is
            ' deleted when the identity is missing.
            If Not blnDefaultUser And Len(strUserName) = 0 Then
                Throw New System.ArgumentException("User Settings - User Name not provided and default user not selected.")
            End If

            Dim blnClsConnection As Boolean = False

            ' Declared outside the Try so the Catch can roll back. It stays Nothing if opening the
            ' connection or starting the transaction fails, and the Catch then skips the rollback.
            Dim t As SqlTransaction = Nothing

            Try

#Region "Open Connection."

                If cn.State <> ConnectionState.Open Then
                    cn.Open()
                    blnClsConnection = True
                End If

#End Region


                ' Every command below must carry this transaction. SqlClient refuses to run a
                ' command on a connection with a pending local transaction unless the command's
                ' Transaction property is set.
                t = cn.BeginTransaction()

                Dim cmd As New SqlCommand
                cmd.Connection = cn
                cmd.Transaction = t

                If Not blnDefaultUser Then
                    ' Removing every existing row for the user first means no duplicate rows build
                    ' up for the same key. Rows with setting names this method does not write are
                    ' also removed.
                    cmd.CommandText = "DELETE FROM tblUsersSets WHERE strUserName = @SQUserID"
                    cmd.Parameters.AddWithValue("@SQUserID", strUserName)
                Else
                    ' Deleting the default set targets NULL user names only, so every named user's
                    ' rows are left untouched.
                    cmd.CommandText = "DELETE FROM tblUsersSets WHERE strUserName IS NULL"
                End If

                cmd.ExecuteNonQuery()

                ' A new command starts with an empty parameter collection for the insert
                ' statement. It must again be given both the connection and the transaction.
                cmd = New SqlCommand
                cmd.Connection = cn
                cmd.Transaction = t

                ' Insert User Settings - Current User Name (to delete) / Setting Name / Setting String / Setting Integer / Setting Decimal / Setting DateTime / Setting Bit
                If Not blnDefaultUser Then
                    ' VALUES without a column list fills the table's columns by position. The
                    ' seven values must therefore line up with the table's column order, which is
                    ' also what the reader indices in ReLoadSettings rely on.
                    cmd.CommandText = "INSERT INTO tblUsersSets VALUES (@SQstrUserName,@SQstrKey,@SQstrSetting,@SQintSetting,@SQdecSetting,@SQdteSetting,@SQbitSetting)"
                Else
                    ' The default set writes a literal NULL user name, which is why @SQstrUserName
                    ' is added only for named users.
                    cmd.CommandText = "INSERT INTO tblUsersSets VALUES (NULL,@SQstrKey,@SQstrSetting,@SQintSetting,@SQdecSetting,@SQdteSetting,@SQbitSetting)"
                End If

                ' Each setting row fills exactly one typed value column and sends DBNull for the
                ' other four. The load reads each setting back from that same column.
                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "SalesDocFormAll")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                ' The Boolean is sent as a bit value, and the load reads it back with CBool from
                ' index 6.
                cmd.Parameters.AddWithValue("@SQbitSetting", SalesDocFormAll)

                cmd.ExecuteNonQuery()
                ' Parameters are cleared after every insert so the same names can be added for the
                ' next row. Without the Clear, the collection would hold two parameters with each
                ' name.
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "DaysAPBRS")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                ' From here through NoSalesCopies, day and copy counts go to the integer column
                ' exactly as held in the fields, with no range check.
                cmd.Parameters.AddWithValue("@SQintSetting", DaysAPBRS)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "DaysARBRS")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DaysARBRS)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "DaysVendAged")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DaysVendAged)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "DaysCustAged")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DaysCustAged)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "DaysCustStat")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DaysCustStat)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "NoPurchCopies")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", NoPurchCopies)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "NoSalesCopies")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", NoSalesCopies)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_PurchVendSearch")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                ' Private m_ fields are saved directly rather than through their properties. A
                ' negative value loaded earlier is therefore written back unchanged, not as 0.
                cmd.Parameters.AddWithValue("@SQintSetting", m_PurchVendSearch)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_PurchPayVia")
                ' Pay-via is text and goes to the string column. The raw field is saved, so the
                ' property's On Account substitution is not applied here.
                cmd.Parameters.AddWithValue("@SQstrSetting", m_PurchPayVia)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_PurchTrans")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", m_PurchTrans)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_SalesDocForm")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", m_SalesDocForm)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_SalesCustSearch")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", m_SalesCustSearch)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_SalesPayVia")
                cmd.Parameters.AddWithValue("@SQstrSetting", m_SalesPayVia)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "m_SalesTrans")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", m_SalesTrans)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "PurchEntryMode")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                ' The enum is passed boxed. SqlClient infers the parameter type from the enum's
                ' underlying integer type, which matches the integer column the load reads at
                ' index 3.
                cmd.Parameters.AddWithValue("@SQintSetting", PurchEntryMode)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "SalesEntryMode")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", SalesEntryMode)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "CustomerSortName")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                ' Sort flags are written to the bit column, mirroring how the load reads them.
                cmd.Parameters.AddWithValue("@SQbitSetting", CustomerSortName)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "VendorSortName")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", VendorSortName)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "QuoteSystemForm")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                ' These four document-form values are read through their property getters, so any
                ' negative value is saved as 0, unlike the m_ fields above.
                cmd.Parameters.AddWithValue("@SQintSetting", QuoteSystemForm)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "SalesOrderDocForm")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", SalesOrderDocForm)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "SalesQuoteDocForm")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", SalesQuoteDocForm)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "CreditRequestDocForm")
                cmd.Parameters.AddWithValue("@SQstrSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQintSetting", CreditRequestDocForm)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "PickTicketLoc")
                ' Location and department strings are saved exactly as held, including the
                ' placeholder defaults.
                cmd.Parameters.AddWithValue("@SQstrSetting", PickTicketLoc)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "PickTicketDept")
                cmd.Parameters.AddWithValue("@SQstrSetting", PickTicketDept)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "PrintPickTicketLoc")
                cmd.Parameters.AddWithValue("@SQstrSetting", PrintPickTicketLoc)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "PrintPickTicketDept")
                cmd.Parameters.AddWithValue("@SQstrSetting", PrintPickTicketDept)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "StockPickLoc")
                cmd.Parameters.AddWithValue("@SQstrSetting", StockPickLoc)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "StockPickDept")
                cmd.Parameters.AddWithValue("@SQstrSetting", StockPickDept)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "GRVLoc")
                cmd.Parameters.AddWithValue("@SQstrSetting", GRVLoc)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                If Not blnDefaultUser Then
                    cmd.Parameters.AddWithValue("@SQstrUserName", strUserName)
                End If
                cmd.Parameters.AddWithValue("@SQstrKey", "GRVDept")
                cmd.Parameters.AddWithValue("@SQstrSetting", GRVDept)
                cmd.Parameters.AddWithValue("@SQintSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdecSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQdteSetting", DBNull.Value)
                cmd.Parameters.AddWithValue("@SQbitSetting", DBNull.Value)

                cmd.ExecuteNonQuery()

                ' Commit makes the delete and all 31 inserts visible together. Nothing is
                ' committed before this point.
                t.Commit()

            Catch ex As Exception

                Try
                    ' Rollback is attempted only when a transaction was started. Its own errors
                    ' are ignored so that the original exception is the one rethrown.
                    If t IsNot Nothing Then t.Rollback()
                Catch
                End Try
                ' The save does not modify any field, so after a failure the in-memory values are
                ' intact and the save can be called again.
                Throw ex
            Finally

                ' Close Connection.
                If blnClsConnection Then
                    ' Same close rule as the load: only a connection this call opened is closed,
                    ' and errors while closing are ignored.
                    Try
                        If cn.State <> ConnectionState.Closed Then
                            cn.Close()
                        End If
                    Catch
                    End Try
                End If

            End Try
        End Sub
#End Region

#Region " Purchases Search Properties and variables"
        ''' <summary>
        ''' Backing fields for the properties below. The load and save methods read and write
        ''' m_PurchVendSearch, m_PurchPayVia, m_PurchTrans, m_SalesDocForm, m_SalesCustSearch,
        ''' m_SalesPayVia and m_SalesTrans directly. The four document-form fields are reached only
        ''' through their properties.
        ''' </summary>
        Private m_PurchVendSearch As Integer = 0 ' Vendor Search type (private member)
        ''' <summary>
        ''' This initial value matches the fallback used by the PayVia properties and by the load
        ''' when the stored string is NULL.
        ''' </summary>
        Private m_PurchPayVia As String = "On Account" ' Vendor default pay via (private member)
        Private m_PurchTrans As Integer = 0 ' Purchases transaction type (private member)
        Private m_SalesDocForm As Integer = 0 'Documents Form to show
        ''' <summary>
        ''' Stored under the setting name QuoteSystemForm rather than this field's name, because
        ''' load and save go through the property.
        ''' </summary>
        Private m_QuoteSystemDocForm As Integer = 0 'Documents Form to show for Quotes made by system
        Private m_SalesOrderDocForm As Integer = 0 'Documents Form to show for Standard orders only
        Private m_SalesQuoteDocForm As Integer = 0 'Documents Form to show for Sales quotes
        Private m_CreditRequestDocForm As Integer = 0 'Documents Form to show for Credit requests
        Private m_SalesCustSearch As Integer = 0 ' Customer Search type (private member)
        Private m_SalesPayVia As String = "On Account" ' Customer default pay via (private member)
        ''' <summary>
        ''' Starts at 1 while the purchase counterpart starts at 0. This is the value saved when no
        ''' row for it was loaded.
        ''' </summary>
        Private m_SalesTrans As Integer = 1 ' Sales transaction type (private member)

#End Region

#Region " Purchases Properties Procedures "
        ''' <summary>
        ''' Clamps at 0 from below on both set and get, with no upper bound. Example: setting -2
        ''' stores 0. A -2 loaded straight into the backing field stays -2 there but is returned as
        ''' 0.
        ''' </summary>
        Public Property PurchVendSearch() As Integer
            Get
                ' Ensure Vendor Search within allowed range.
                Dim intValue As Integer = m_PurchVendSearch
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure Vendor Search within allowed range.
                If value < 0 Then value = 0
                m_PurchVendSearch = value
            End Set
        End Property

        ''' <summary>
        ''' An empty or Nothing value is replaced by On Account on both set and get, since Len
        ''' returns 0 for both. Any non-empty text, including spaces only, is kept unchanged.
        ''' </summary>
        Public Property PurchPayVia() As String
            Get
                ' Ensure Payvia valid
                Dim strValue As String = m_PurchPayVia
                If Len(strValue) = 0 Then strValue = "On Account"
                Return strValue
            End Get
            Set(ByVal value As String)
                ' Ensure Payvia valid
                If Len(value) = 0 Then value = "On Account"
                m_PurchPayVia = value
            End Set
        End Property

        ''' <summary>
        ''' Same non-negative clamp as PurchVendSearch. It applies on get as well because the load
        ''' can write m_PurchTrans without going through this setter.
        ''' </summary>
        Public Property PurchTrans() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_PurchTrans
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_PurchTrans = value
            End Set
        End Property
#End Region

#Region " Sales Properties Procedures "
        ''' <summary>
        ''' Same clamp. The load writes m_SalesDocForm directly under the key m_SalesDocForm, so a
        ''' negative stored value reaches callers only as 0.
        ''' </summary>
        Public Property SalesDocForm() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_SalesDocForm
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_SalesDocForm = value
            End Set
        End Property

        ''' <summary>
        ''' Backed by m_QuoteSystemDocForm even though the names differ. The row key used by load
        ''' and save is the property name QuoteSystemForm.
        ''' </summary>
        Public Property QuoteSystemForm() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_QuoteSystemDocForm
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_QuoteSystemDocForm = value
            End Set
        End Property

        ''' <summary>
        ''' Within this class only this setter writes m_SalesOrderDocForm, so the field never holds
        ''' a negative value and the getter clamp is a second check.
        ''' </summary>
        Public Property SalesOrderDocForm() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_SalesOrderDocForm
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_SalesOrderDocForm = value
            End Set
        End Property

        ''' <summary>
        ''' Like SalesOrderDocForm, this is loaded and saved only through the property, so both
        ''' directions pass through the non-negative clamp.
        ''' </summary>
        Public Property SalesQuoteDocForm() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_SalesQuoteDocForm
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_SalesQuoteDocForm = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern: a stored -5 is loaded as 0, and 0 is what the next save writes.
        ''' </summary>
        Public Property CreditRequestDocForm() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_CreditRequestDocForm
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_CreditRequestDocForm = value
            End Set
        End Property

        ''' <summary>
        ''' Clamped like PurchVendSearch. The load assigns m_SalesCustSearch directly, so the getter
        ''' clamp is what keeps a negative stored value from reaching callers.
        ''' </summary>
        Public Property SalesCustSearch() As Integer
            Get
                ' Ensure Customer Search within allowed range.
                Dim intValue As Integer = m_SalesCustSearch
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure Customer Search within allowed range.
                If value < 0 Then value = 0
                m_SalesCustSearch = value
            End Set
        End Property

        ''' <summary>
        ''' Mirrors PurchPayVia: empty or Nothing is read and written as On Account.
        ''' </summary>
        Public Property SalesPayVia() As String
            Get
                ' Ensure Payvia valid
                Dim strValue As String = m_SalesPayVia
                If Len(strValue) = 0 Then strValue = "On Account"
                Return strValue
            End Get
            Set(ByVal value As String)
                ' Ensure Payvia valid
                If Len(value) = 0 Then value = "On Account"
                m_SalesPayVia = value
            End Set
        End Property

        ''' <summary>
        ''' Non-negative clamp. Because the field starts at 1, this returns 1 when no row was
        ''' stored. Example: a stored -1 loads into m_SalesTrans as -1, and this getter returns 0.
        ''' </summary>
        Public Property SalesTrans() As Integer
            Get
                ' Ensure value within allowed range.
                Dim intValue As Integer = m_SalesTrans
                If intValue < 0 Then intValue = 0
                Return intValue
            End Get
            Set(ByVal value As Integer)
                ' Ensure value within allowed range.
                If value < 0 Then value = 0
                m_SalesTrans = value
            End Set
        End Property
#End Region

    End Class

End Namespace

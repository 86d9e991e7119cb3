' Fills and maintains the settings form's database grids. Selecting a checked row in the main
' database grid queries each selected instance for companion databases that hold
' inventory-location, version and price tables. For each location found it adds one
' RelatedCompanies entry and one target-grid row, then overlays any sync settings already saved on
' the matching MainCompany. Changing the Vecta instance combo reloads the Vecta database grid and
' list, and checkbox edits there are copied into the matching VectaCompany. blnLoading is raised
' during the Vecta reload, and the main-grid handler does nothing while it is set.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row 0 is the header, so header selections and changes made during a load are ignored. Column
    ''' 4 holds the full database name and column 0 the include checkbox; an unchecked row only
    ''' empties the target grid.
    ''' </summary>
    Private Sub flxDatabases_RowColChange(sender As System.Object, e As System.EventArgs) Handles flxDatabases.RowColChange
        If flxDatabases.RowSel <> 0 AndAlso blnLoading = False Then
            If flxDatabases(flxDatabases.RowSel, 4) IsNot Nothing AndAlso String.IsNullOrWhiteSpace(Convert.ToString(flxDatabases(flxDatabases.RowSel, 4))) = False Then
                ' Keeps only the header row and starts a fresh list, so the grid and
                ' lstRelatedCompany are rebuilt together and intCmpAliasID stays aligned with list
                ' positions.
                flxTarget.Rows.Count = 1
                lstRelatedCompany = New System.Collections.Generic.List(Of RelatedCompanies)

                ' Replace removes every occurrence of the prefix, so with prefix "XY_" the name
                ' "XY_Shop" shows as "Shop".
                Me.lblSelectedDatabase.Text = Convert.ToString(flxDatabases(flxDatabases.RowSel, 4)).Replace(PL_DatabasePrefix, "")
                If CBool(flxDatabases(flxDatabases.RowSel, 0)) Then
                    For Each q As NorreLio.QuataRo.Common.clSettingsServers In oReg
                        ' Only servers whose formatted name equals a selected instance, compared
                        ' case-insensitively, are queried, and each match opens its own
                        ' connection.
                        For i As Integer = 0 To Me.lbInstances.SelectedItems.Count - 1
                            If StrComp(Me.lbInstances.SelectedItems(i), q.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                                Dim lpExclude As String = ""
                                Dim SQL As String = q.ReturnConnectString
                                Dim conExec As New SqlClient.SqlConnection(SQL)
                                ' When the queried instance is the one shown in column 1, the
                                ' @ExcludeName filter keeps the selected database out of its own
                                ' related list.
                                If Me.lbInstances.SelectedItems(i) = flxDatabases(flxDatabases.RowSel, 1) Then
                                    lpExclude = " AND name <> @ExcludeName"
                                End If
                                If conExec.State = ConnectionState.Closed Then conExec.Open()
                                ' The batch builds one SELECT per qualifying database: online, not
                                ' in standby, writable, accessible, with the prefix in its name,
                                ' and holding tblInvLoc, tblVersion and tblPriceData. The SELECTs
                                ' are joined by CHAR(13), and STUFF drops the leading separator.
                                ' INSERT...EXEC gathers the rows of every generated SELECT into
                                ' #temp, so the reader sees a single result of database name,
                                ' create date, location name and first version, with one row per
                                ' location.
                                Dim sqlCmd As New SqlClient.SqlCommand( _
                                    "IF OBJECT_ID (N'tempdb.dbo.#temp') IS NOT NULL " & _
                                    " DROP TABLE #temp;" & _
                                    "CREATE TABLE #temp(DB VARCHAR(50), crDate Datetime, strLocName nVarchar(10), intVersion int);" & _
                                    "DECLARE @TableName NVARCHAR(50);" & _
                                    "SELECT @TableName = '[dbo].[tblInvLoc]';" & _
                                    "DECLARE @SQL NVARCHAR(MAX);" & _
                                    "SELECT @SQL = STUFF((SELECT CHAR(13) + 'SELECT ''' + name + ''',CONVERT(datetime,'''+ CAST(create_date as nvarchar(20)) +''',121), strLocName , (Select top 1 intVersion from [' + name + '].[dbo].[tblVersion]) as intVersion FROM [' + name + '].' + @TableName FROM sys.databases WHERE is_in_standby = 0 AND sys.databases.state = 0 AND is_read_only = 0 AND HAS_DBACCESS(sys.databases.name)=1 AND OBJECT_ID('[' + name + ']' + '.' + @TableName) IS NOT NULL AND OBJECT_ID('[' + name + ']' + '.[dbo].[tblVersion]' ) IS NOT NULL AND OBJECT_ID('[' + name + ']' + '.[dbo].[tblPriceData]' ) IS NOT NULL AND name LIKE '%' + @DatabasePrefix + '%' " & lpExclude & " FOR XML PATH(''), TYPE).value('.', 'NVARCHAR(MAX)'), 1, 1, '');" & _
                                    "INSERT INTO #temp (DB,crDate, strLocName, intVersion) EXEC sys.sp_executesql @SQL; SELECT * FROM #temp t;", conExec)
                                ' A Nothing prefix is sent as an empty string, so the parameter
                                ' always carries a value.
                                sqlCmd.Parameters.AddWithValue("@DatabasePrefix", If(PL_DatabasePrefix, ""))
                                ' This parameter is added on every pass but is only referenced
                                ' when lpExclude was appended to the query.
                                sqlCmd.Parameters.AddWithValue("@ExcludeName", Convert.ToString(flxDatabases(flxDatabases.RowSel, 4)))

                                Using oRead As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
                                    While oRead.Read
                                        ' A database with several locations returns several rows,
                                        ' so the same database name can arrive more than once in a
                                        ' row.
                                        Dim databaseName As String = oRead(0)
                                        Dim newRelatedCmp As New RelatedCompanies
                                        newRelatedCmp.strInstanceName = Me.lbInstances.SelectedItems(i)
                                        newRelatedCmp.strDatabaseName = databaseName
                                        ' Sync flags start False here; saved choices are applied
                                        ' afterwards by the matching loop below.
                                        newRelatedCmp.bitItemSync = False
                                        newRelatedCmp.bitOnHandSync = False
                                        newRelatedCmp.bitCustomerSync = False
                                        newRelatedCmp.bitCreditSync = False
                                        newRelatedCmp.bitPricelistSync = False
                                        newRelatedCmp.strLocations = CStr(oRead(2))
                                        Dim pLists As String = ""
                                        Dim SqlEcom As String = q.ReturnEComConnectString(databaseName)
                                        Using conNewEcom As New SqlConnection(SqlEcom)
                                            Try
                                                conNewEcom.Open()
                                                Dim sqlGetPlists As New SqlCommand("SELECT strPricelist From tblPriceData", conNewEcom)
                                                Using oReadEcom As SqlDataReader = sqlGetPlists.ExecuteReader
                                                    While oReadEcom.Read
                                                        ' Price list names are joined with a trailing bar,
                                                        ' so lists A and B give "A|B|". The result is
                                                        ' written to column 12, not to the entry.
                                                        pLists += oReadEcom(0) + "|"
                                                    End While
                                                End Using
                                                conNewEcom.Close()
                                            Catch ex As Exception
                                                ' Any failure opening or reading the e-commerce
                                                ' database is rethrown, which ends the handler with
                                                ' only the rows added so far.
                                                Throw
                                            End Try

                                        End Using
                                        ' The entry's source price list stays empty until saved
                                        ' settings are copied over it.
                                        newRelatedCmp.strPriceList = ""
                                        ' Count taken before Add gives a zero-based ID equal to
                                        ' the entry's index in lstRelatedCompany, so the third
                                        ' entry gets 2.
                                        newRelatedCmp.intCmpAliasID = lstRelatedCompany.Count
                                        lstRelatedCompany.Add(newRelatedCmp)
                                        ' Columns: 1 instance, 2 name without prefix, 5 editable
                                        ' location alias, 6 original location used for matching
                                        ' below, 12 available price lists, 14 include flag, 15
                                        ' the alias ID that ties the row to its list entry.
                                        Dim r As Row = flxTarget.Rows.Add()
                                        r(1) = Me.lbInstances.SelectedItems(i)
                                        r(2) = databaseName.Replace(PL_DatabasePrefix, "")
                                        r(5) = CStr(oRead(2))
                                        r(6) = CStr(oRead(2))
                                        r(11) = ""
                                        r(12) = pLists
                                        ' New rows start included.
                                        r(14) = True
                                        r(TargetCols.intCmpAliasID) = newRelatedCmp.intCmpAliasID
                                    End While
                                    oRead.Close()

                                End Using
                                conExec.Close()
                            End If
                        Next
                    Next
                    ' The main company is found by the instance in column 3 and the full database
                    ' name in column 4 of the selected row.
                    Dim matchingMainCompany As MainCompany = Me.lstMainCompany.Where(Function(x) x.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And x.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)).FirstOrDefault
                    ' An existing saved list is kept, so previously stored choices drive the
                    ' overlay; otherwise the freshly built list, with all flags False, becomes the
                    ' main company's list.
                    If matchingMainCompany.lstRelatedCmp Is Nothing Then
                        matchingMainCompany.lstRelatedCmp = lstRelatedCompany
                    End If
                    ' For each saved entry, target rows are scanned from the first data row until
                    ' one matches on instance, full database name (prefix re-added to column 2)
                    ' and original location in column 6.
                    For i = 0 To matchingMainCompany.lstRelatedCmp.Count - 1
                        For s = 1 To flxTarget.Rows.Count - 1
                            ' A row whose instance and short name equal those of the row above is
                            ' a further location of the same database. Its instance, name and
                            ' item, customer, credit and price-list sync cells are hidden, and its
                            ' values are cleared, leaving the first location row of each database
                            ' as the active one.
                            If s <> 1 AndAlso (flxTarget(s, 1) = flxTarget(s - 1, 1) And flxTarget(s, 2) = flxTarget(s - 1, 2)) Then 'disabled rows
                                ' A Display value of None hides the cell content without removing
                                ' the row.
                                Dim cssGray As CellStyle = flxTarget.Styles.Add("NewStyle1")
                                cssGray.Display = C1.Win.C1FlexGrid.DisplayEnum.None
                                flxTarget.SetCellStyle(s, 1, cssGray)
                                flxTarget.SetCellStyle(s, 2, cssGray)
                                flxTarget.SetCellStyle(s, 3, cssGray)
                                flxTarget.SetCellStyle(s, 10, cssGray)
                                flxTarget.SetCellStyle(s, 8, cssGray)
                                flxTarget.SetCellStyle(s, 9, cssGray)
                                flxTarget(s, 7) = "" 'vend code
                                flxTarget(s, 13) = "" 'target pricelist
                                flxTarget(s, 11) = "" 'source pricelist
                                flxTarget(s, 5) = "" 'location
                                flxTarget(s, 14) = False 'include
                            End If
                            ' On a match the saved flags, alias, price lists and vend code
                            ' overwrite the row. A hidden duplicate row that matches gets these
                            ' values back but keeps include False, since column 14 is not set
                            ' here.
                            If flxTarget(s, 1) = matchingMainCompany.lstRelatedCmp(i).strInstanceName And PL_DatabasePrefix & flxTarget(s, 2) = matchingMainCompany.lstRelatedCmp(i).strDatabaseName And flxTarget(s, 6) = matchingMainCompany.lstRelatedCmp(i).strLocations Then
                                flxTarget(s, 3) = matchingMainCompany.lstRelatedCmp(i).bitItemSync
                                flxTarget(s, 4) = matchingMainCompany.lstRelatedCmp(i).bitOnHandSync
                                flxTarget(s, 8) = matchingMainCompany.lstRelatedCmp(i).bitCustomerSync
                                flxTarget(s, 9) = matchingMainCompany.lstRelatedCmp(i).bitCreditSync
                                flxTarget(s, 5) = matchingMainCompany.lstRelatedCmp(i).strLocationAlias
                                flxTarget(s, 11) = matchingMainCompany.lstRelatedCmp(i).strPriceList
                                flxTarget(s, 10) = matchingMainCompany.lstRelatedCmp(i).bitPricelistSync
                                flxTarget(s, 13) = matchingMainCompany.lstRelatedCmp(i).strTargetPriceList
                                flxTarget(s, 7) = matchingMainCompany.lstRelatedCmp(i).strVendCode
                                Exit For
                            End If
                        Next
                    Next
                Else
                    ' An unchecked database has no related targets, so only the header row
                    ' remains.
                    flxTarget.Rows.Count = 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds lstVectaCompany and the Vecta grid from the server whose formatted name equals the
    ''' combo text. blnLoading is set for the duration; on a query error a message is shown, the
    ''' flag is cleared and the method returns.
    ''' </summary>
    Private Sub FetchDatabasesForVectaSync()
        Try
            blnLoading = True
            lstVectaCompany = New System.Collections.Generic.List(Of VectaCompany)
            flxVectaDatabases.Rows.Count = 1
            For Each rQuery As NorreLio.QuataRo.Common.clSettingsServers In oReg
                If StrComp(cboVectaInstanceName.Text, rQuery.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                    Dim SQL As String = rQuery.ReturnConnectString
                    Dim conExec As New SqlClient.SqlConnection(SQL)
                    Try
                        If conExec.State = ConnectionState.Closed Then conExec.Open()

                        ' Lists every accessible database whose name contains the prefix, sorted
                        ' by name, with no table checks, unlike the related-company query.
                        Dim sqlCmd As New SqlClient.SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 AND name LIKE '%' + @DatabasePrefix + '%' ORDER BY name", conExec)
                        sqlCmd.Parameters.AddWithValue("@DatabasePrefix", If(PL_DatabasePrefix, ""))
                        Using oRead As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
                            While oRead.Read
                                Dim databaseName As String = oRead(0)
                                Dim newRelatedCmp As New VectaCompany
                                newRelatedCmp.strInstanceName = cboVectaInstanceName.Text
                                newRelatedCmp.strDatabaseName = databaseName
                                lstVectaCompany.Add(newRelatedCmp)
                                Dim newRow As Row = flxVectaDatabases.Rows.Add()
                                newRow(1) = cboVectaInstanceName.Text
                                newRow(2) = databaseName.Replace(PL_DatabasePrefix, "")
                                ' Columns 3 and 4 keep the instance and full name as lookup keys
                                ' for VectaAfterEdit, while columns 1 and 2 are for display.
                                newRow(3) = cboVectaInstanceName.Text
                                newRow(4) = databaseName
                            End While
                            oRead.Close()
                        End Using
                        ' Only the first server matching the combo text is loaded.
                        Exit For
                    Catch ex As Exception
                        MessageBox.Show("Error Loading Vecta Company Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        blnLoading = False
                        Exit Sub
                    Finally
                        ' Errors while closing are ignored, so they cannot replace the outcome
                        ' already reached.
                        Try
                            If conExec.State <> ConnectionState.Closed Then conExec.Close()
                        Catch : End Try
                    End Try
                End If
            Next
            ' The flag is cleared here only on the normal path; the error path clears it before
            ' returning.
            blnLoading = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each instance change rebuilds the Vecta list and grid from scratch, discarding earlier
    ''' checkbox state.
    ''' </summary>
    Private Sub cboVectaInstanceName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboVectaInstanceName.SelectedIndexChanged
        FetchDatabasesForVectaSync()
    End Sub

    Private Sub flxVectaDatabases_AfterEdit(sender As System.Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxVectaDatabases.AfterEdit
        VectaAfterEdit(e.Row, e.Col)
    End Sub
    ''' <summary>
    ''' Copies the column 0 checkbox into bitSelected of the VectaCompany whose instance and full
    ''' name equal columns 3 and 4 of the edited row.
    ''' </summary>
    Private Sub VectaAfterEdit(ByVal Row As Integer, ByVal Col As Integer)
        If Col = 0 Then 'Handle Database Checkbox
            If flxVectaDatabases(flxVectaDatabases.RowSel, 4) IsNot Nothing AndAlso String.IsNullOrWhiteSpace(Convert.ToString(flxVectaDatabases(flxVectaDatabases.RowSel, 4))) = False Then
                If CBool(flxVectaDatabases(Row, Col)) Then
                    lstVectaCompany.Where(Function(x) x.strInstanceName = flxVectaDatabases(Row, 3) And x.strDatabaseName = flxVectaDatabases(Row, 4)).FirstOrDefault.bitSelected = True
                Else
                    lstVectaCompany.Where(Function(x) x.strInstanceName = flxVectaDatabases(Row, 3) And x.strDatabaseName = flxVectaDatabases(Row, 4)).FirstOrDefault.bitSelected = False
                End If
                ' Reselects the edited cell after the list update.
                flxVectaDatabases.Select(Row, Col)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards the edited row and column to AfterEdit_Target.
    ''' </summary>
    Private Sub flxTarget_AfterEdit(sender As System.Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTarget.AfterEdit
        AfterEdit_Target(e.Row, e.Col)
    End Sub

End Class
End Namespace

' Handles the settings form's server list and the database pickers for each integration. Edit and
' Delete act on the server in oReg keyed by the selected list row's text, and Edit rejects a
' duplicate instance name or a second default instance. The eCommerce, POD, EasyRoster and Promtek
' database combos each reload when their instance combo changes: the loader connects to the
' matching oReg server and keeps the accessible databases whose names start with
' PL_DatabasePrefix. The related-company section fills flxDatabases and lstMainCompany from every
' selected instance. AfterEdit then writes grid checkbox changes back to lstMainCompany, so a load
' must come before any edit.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "Button Click Events"

    ''' <summary>
    ''' Loads the selected server's fields into a frmSettingsServ dialog and writes them back only
    ''' after the new instance name passes the uniqueness checks below. An exception from the
    ''' lookup, the dialog setup or the write-back is reported as a save error.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Under Option Strict Off the count converts to Boolean, so with no selected items the
        ' whole handler is skipped. Only the first selected item is edited.
        If lvwServers.SelectedItems.Count Then

            Try

                ' The selected row's text is the key passed to oReg.Server, and the fields set
                ' further down are written to the object this call returns.
                Dim oServer As NorreLio.QuataRo.Common.clSettingsServers = oReg.Server(lvwServers.SelectedItems(0).Text)

                Using oDlg As New frmSettingsServ
                With oDlg

                    .txtInstance.Text = oServer.InstanceName
                    .txtUserName.Text = oServer.UserName
                    .txtPassword.Text = oServer.Password
                    ' A port outside the NumericUpDown's Minimum to Maximum range throws
                    ' ArgumentOutOfRangeException, which lands in the outer Catch before the
                    ' dialog is shown.
                    .nudPort.Value = oServer.PortNumber

' A failed duplicate check jumps back to this label and shows the same dialog again, still holding
' what the user typed. This repeats until the user enters an acceptable name or cancels.
BackupInstance:
                    If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then


                        ' An empty instance name stands for the default instance, so no other row
                        ' may already show "<Default Instance>". The selected row itself is
                        ' skipped, so saving the default instance again without changes passes.
                        If Len(.txtInstance.Text) = 0 Then
                            For Each Item As ListViewItem In lvwServers.Items
                                If Item.Index <> lvwServers.SelectedItems(0).Index Then

                                    If StrComp(Item.Text, "<Default Instance>", CompareMethod.Text) = 0 Then
                                        MessageBox.Show("Default instance is already defined. Please enter an instance name or cancel.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        GoTo BackupInstance
                                    End If

                                End If
                            Next
                        Else
                            ' A named instance must not match any other row's text, compared
                            ' case-insensitively. If another row reads "Sales", then typing
                            ' "SALES" is rejected, while keeping the selected row's own name is
                            ' allowed.
                            For Each Item As ListViewItem In lvwServers.Items
                                If Item.Index <> lvwServers.SelectedItems(0).Index Then

                                    If StrComp(Item.Text, .txtInstance.Text, CompareMethod.Text) = 0 Then
                                        MessageBox.Show("Instance name is already defined. Please choose another instance name or cancel.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        GoTo BackupInstance
                                    End If

                                End If
                            Next
                        End If

                        ' Values are written only after the duplicate check passes, so a Cancel at
                        ' any point leaves the server object untouched.
                        oServer.InstanceName = .txtInstance.Text
                        oServer.UserName = .txtUserName.Text
                        oServer.Password = .txtPassword.Text
                        ' Convert.ToInt32 turns the control's Decimal value into the integer port.
                        oServer.PortNumber = Convert.ToInt32(.nudPort.Value)

                        ' Reached only on OK, after the server object has been updated.
                        RefreshServers()

                    End If

                End With
                End Using

            Catch ex As Exception
                MessageBox.Show("Error saving settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Removes the server keyed by the first selected row's text, with no confirmation, and then
    ''' calls RefreshServers. A failure from either call is shown with the same message text as the
    ''' edit handler.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lvwServers.SelectedItems.Count Then

            Try

                oReg.Remove(lvwServers.SelectedItems(0).Text)
                RefreshServers()

            Catch ex As Exception
                MessageBox.Show("Error saving settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Activating a row, for example by double-click or Enter, runs the Edit button's handler, so
    ''' it goes through the same selection guard and duplicate checks.
    ''' </summary>
    Private Sub lvwServers_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles lvwServers.ItemActivate

        btnEdit.PerformClick()

    End Sub

#End Region


#Region "eCommerce Settings"

    ''' <summary>
    ''' Both eCommerce group boxes follow the checkbox, so their controls can be edited only while
    ''' eCommerce is enabled.
    ''' </summary>
    Private Sub chkEnableECommerce_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableECommerce.CheckedChanged

        gbxEComServerSettings.Enabled = chkEnableECommerce.Checked
        gbxEComKey.Enabled = chkEnableECommerce.Checked

    End Sub

    ''' <summary>
    ''' Each change of the selected instance reloads the database list for that instance.
    ''' </summary>
    Private Sub cboInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstanceName.SelectedIndexChanged

        FetchDatabases()

    End Sub

    ''' <summary>
    ''' Rebuilds cboDatabaseName from the first server in oReg whose formatted instance name equals
    ''' the combo text, ignoring case. It opens a connection with that server's connect string,
    ''' lists the databases the login can access, and keeps the names that start with
    ''' PL_DatabasePrefix. If no server matches, the list stays empty.
    ''' </summary>
    Private Sub FetchDatabases()

        Try
            ' Cleared first, so an unmatched or failed lookup never leaves databases from a
            ' previously selected instance in the list.
            cboDatabaseName.Items.Clear()

            For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg

                If StrComp(cboInstanceName.Text, Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                    Dim sConnectionString As String
                    Dim cConnection As SqlConnection

                    sConnectionString = Settings.ReturnConnectString()

                    cConnection = New SqlConnection(sConnectionString)

                    Try

                        If cConnection.State = ConnectionState.Closed Then
                            cConnection.Open()
                        End If

                        Dim cDatabases As Collection = New Collection()
                        ' HAS_DBACCESS(name)=1 drops databases the current login cannot open.
                        ' ORDER BY name keeps the combo alphabetical, because the filter below
                        ' keeps that order.
                        Dim cmdDatabases As SqlCommand = New SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 ORDER BY name", cConnection)

                        Using drDatabases As SqlDataReader = cmdDatabases.ExecuteReader()

                            Do While drDatabases.Read()

                                Dim tblNam As String = CType(drDatabases.Item(0), String)

                                ' Case-insensitive prefix match: Mid cuts the first Len(prefix)
                                ' characters for the comparison. With a prefix "AB", the name
                                ' "abSales" is kept and "XabSales" is not. A name shorter than the
                                ' prefix yields the whole name, which cannot equal the prefix.
                                If StrComp(Mid(tblNam, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                                    cboDatabaseName.Items.Add(tblNam)
                                End If


                            Loop

                            drDatabases.Close()

                        End Using

                        ' Leaves the server loop after the first successful load. On an error this
                        ' line is skipped, so a later server with the same formatted name is
                        ' tried.
                        Exit For

                    Catch ex As Exception
                        MessageBox.Show("Error Loading eCommerce Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally

                        ' Close errors are ignored, so they cannot replace the message already
                        ' shown.
                        Try

                            If cConnection.State <> ConnectionState.Closed Then
                                cConnection.Close()
                            End If

                        Catch

                        End Try

                    End Try

                End If

            Next

        Catch

        Finally

            ' Runs on every exit, including the silent outer Catch, so the combo is disabled
            ' exactly when it has nothing to choose.
            If cboDatabaseName.Items.Count = 0 Then
                cboDatabaseName.Enabled = False
            Else
                cboDatabaseName.Enabled = True
            End If

        End Try


    End Sub

#End Region

#Region "POD Settings"

    ''' <summary>
    ''' Any dialog result other than Cancel is accepted. A backslash is appended so the stored
    ''' folder path ends in a separator.
    ''' </summary>
    Private Sub cmdBrowsePOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePOD.Click
        If fbdImportPODFolder.ShowDialog(Me) <> DialogResult.Cancel Then
            txtImportPODFolderPath.Text = fbdImportPODFolder.SelectedPath & "\"
        End If

    End Sub
    ''' <summary>
    ''' Both POD group boxes follow the checkbox.
    ''' </summary>
    Private Sub chkEnbImpPOD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnbImpPOD.CheckedChanged

        gbImportPOD.Enabled = chkEnbImpPOD.Checked
        gbPODServerSettings.Enabled = chkEnbImpPOD.Checked
    End Sub

    Private Sub cboPODInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPODInstanceName.SelectedIndexChanged

        FetchDatabasesForPOD()

    End Sub

    ''' <summary>
    ''' Same steps as FetchDatabases, filling cboPODDatabaseName from the server that matches
    ''' cboPODInstanceName. Errors are reported under a POD-specific message.
    ''' </summary>
    Private Sub FetchDatabasesForPOD()

        Try
            cboPODDatabaseName.Items.Clear()

            For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg

                If StrComp(cboPODInstanceName.Text, Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                    Dim sConnectionString As String
                    Dim cConnection As SqlConnection

                    sConnectionString = Settings.ReturnConnectString()

                    cConnection = New SqlConnection(sConnectionString)

                    Try

                        If cConnection.State = ConnectionState.Closed Then
                            cConnection.Open()
                        End If

                        Dim cDatabases As Collection = New Collection()
                        Dim cmdDatabases As SqlCommand = New SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 ORDER BY name", cConnection)

                        Using drDatabases As SqlDataReader = cmdDatabases.ExecuteReader()

                            Do While drDatabases.Read()

                                Dim tblNam As String = CType(drDatabases.Item(0), String)

                                If StrComp(Mid(tblNam, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                                    cboPODDatabaseName.Items.Add(tblNam)
                                End If


                            Loop

                            drDatabases.Close()

                        End Using

                        Exit For

                    Catch ex As Exception
                        MessageBox.Show("Error Loading POD Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally

                        Try

                            If cConnection.State <> ConnectionState.Closed Then
                                cConnection.Close()
                            End If

                        Catch

                        End Try

                    End Try

                End If

            Next

        Catch

        Finally

            If cboPODDatabaseName.Items.Count = 0 Then
                cboPODDatabaseName.Enabled = False
            Else
                cboPODDatabaseName.Enabled = True
            End If

        End Try


    End Sub

#End Region

#Region "EasyRoster Settings"

    ''' <summary>
    ''' Only the server settings group follows this checkbox.
    ''' </summary>
    Private Sub chkEasyRosterSync_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEasyRosterSync.CheckedChanged
        gbxEasyRosterServerSettings.Enabled = chkEasyRosterSync.Checked


    End Sub

    Private Sub cboEasyRosterInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEasyRosterInstanceName.SelectedIndexChanged

        FetchDatabasesForEasyRoster()

    End Sub

    ''' <summary>
    ''' Same steps as FetchDatabases, using the EasyRoster instance and database combos.
    ''' </summary>
    Private Sub FetchDatabasesForEasyRoster()

        Try
            cboEasyRosterDBName.Items.Clear()

            For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg

                If StrComp(cboEasyRosterInstanceName.Text, Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                    Dim sConnectionString As String
                    Dim cConnection As SqlConnection

                    sConnectionString = Settings.ReturnConnectString()

                    cConnection = New SqlConnection(sConnectionString)

                    Try

                        If cConnection.State = ConnectionState.Closed Then
                            cConnection.Open()
                        End If

                        Dim cDatabases As Collection = New Collection()
                        Dim cmdDatabases As SqlCommand = New SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 ORDER BY name", cConnection)

                        Using drDatabases As SqlDataReader = cmdDatabases.ExecuteReader()

                            Do While drDatabases.Read()

                                Dim tblNam As String = CType(drDatabases.Item(0), String)

                                If StrComp(Mid(tblNam, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                                    cboEasyRosterDBName.Items.Add(tblNam)
                                End If


                            Loop

                            drDatabases.Close()

                        End Using

                        Exit For

                    Catch ex As Exception
                        MessageBox.Show("Error Loading Easy Roster Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally

                        Try

                            If cConnection.State <> ConnectionState.Closed Then
                                cConnection.Close()
                            End If

                        Catch

                        End Try

                    End Try

                End If

            Next

        Catch

        Finally

            If cboEasyRosterDBName.Items.Count = 0 Then
                cboEasyRosterDBName.Enabled = False
            Else
                cboEasyRosterDBName.Enabled = True
            End If

        End Try


    End Sub

#End Region

#Region "Promtek Settings"
    ''' <summary>
    ''' The email settings group is enabled together with the Promtek server group, so both depend
    ''' on this one checkbox.
    ''' </summary>
    Private Sub chkPromtekIntegration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPromtekIntegration.CheckedChanged
        gbPromtekServerSettings.Enabled = chkPromtekIntegration.Checked
        gbEmailSettings.Enabled = chkPromtekIntegration.Checked
    End Sub
    Private Sub cboPromtekInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPromtekInstanceName.SelectedIndexChanged

        FetchDatabasesForPromtek()

    End Sub

    ''' <summary>
    ''' Same steps as FetchDatabases, using the Promtek instance and database combos.
    ''' </summary>
    Private Sub FetchDatabasesForPromtek()

        Try
            cboPromtekDbName.Items.Clear()

            For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg

                If StrComp(cboPromtekInstanceName.Text, Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                    Dim sConnectionString As String
                    Dim cConnection As SqlConnection

                    sConnectionString = Settings.ReturnConnectString()

                    cConnection = New SqlConnection(sConnectionString)

                    Try

                        If cConnection.State = ConnectionState.Closed Then
                            cConnection.Open()
                        End If

                        Dim cDatabases As Collection = New Collection()
                        Dim cmdDatabases As SqlCommand = New SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 ORDER BY name", cConnection)

                        Using drDatabases As SqlDataReader = cmdDatabases.ExecuteReader()

                            Do While drDatabases.Read()

                                Dim tblNam As String = CType(drDatabases.Item(0), String)

                                If StrComp(Mid(tblNam, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                                    cboPromtekDbName.Items.Add(tblNam)
                                End If


                            Loop

                            drDatabases.Close()

                        End Using

                        Exit For

                    Catch ex As Exception
                        MessageBox.Show("Error Loading Promtek Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally

                        Try

                            If cConnection.State <> ConnectionState.Closed Then
                                cConnection.Close()
                            End If

                        Catch

                        End Try

                    End Try

                End If

            Next

        Catch

        Finally

            If cboPromtekDbName.Items.Count = 0 Then
                cboPromtekDbName.Enabled = False
            Else
                cboPromtekDbName.Enabled = True
            End If

        End Try


    End Sub

#End Region


#Region "Related Company Settings"

    ''' <summary>
    ''' Reloads the related-company grid from every instance selected in lbInstances. Each oReg
    ''' server that matches a selected instance has its accessible databases containing
    ''' PL_DatabasePrefix listed, and each database is recorded as a MainCompany and added as a grid
    ''' row. A second pass reads each row's vendor names and price lists from that database into
    ''' columns 5 and 6.
    ''' </summary>
    Private Sub FetchDatabasesForRelatedCompany()
        Try
            ' blnLoading stays set for the whole load and is cleared on every exit: the normal
            ' end, the per-server error exit and the outer Catch.
            blnLoading = True
            ' Both lists are replaced with new empty ones, so MainCompany entries and their
            ' bitSelected flags from an earlier load are discarded.
            lstRelatedCompany = New List(Of RelatedCompanies)()
            lstMainCompany = New List(Of MainCompany)()
            ' Setting the count to one removes all data rows but keeps row 0, so data rows start
            ' at index 1, which the second pass relies on.
            flxDatabases.Rows.Count = 1
            flxTarget.Rows.Count = 1
            For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg
                Dim cConnection As SqlConnection
                ' Each server is compared against every selected instance. Exit For below leaves
                ' only this inner loop, so the outer loop still visits the remaining servers.
                For i = 0 To lbInstances.SelectedItems.Count - 1
                    If StrComp(CType(lbInstances.SelectedItems(i), String), Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then

                        Dim sConnectionString As String = Settings.ReturnConnectString()
                        cConnection = New SqlConnection(sConnectionString)

                        Try
                            If (cConnection.State() = ConnectionState.Closed) Then
                                cConnection.Open()
                            End If
                            Dim cDatabases As New Collection()

                            ' Unlike the other loaders, LIKE '%' + prefix + '%' keeps names that
                            ' contain the prefix anywhere, and there is no ORDER BY. The prefix is
                            ' passed as a parameter rather than joined into the SQL text.
                            Dim cmdDatabases As SqlCommand = New SqlCommand("SELECT name, crdate FROM master.dbo.sysdatabases WHERE HAS_DBACCESS(name)=1 AND name LIKE '%' + @DatabasePrefix + '%'", cConnection)
                            ' If supplies an empty string when the prefix is Nothing, so the
                            ' parameter always has a value.
                            cmdDatabases.Parameters.AddWithValue("@DatabasePrefix", If(PL_DatabasePrefix, ""))

                            Using drDatabases As SqlDataReader = cmdDatabases.ExecuteReader()
                                Dim tblName As String
                                Dim objMainCompany As MainCompany
                                Do While drDatabases.Read()

                                    tblName = CType(drDatabases.Item(0), String)

                                    ' One MainCompany per database, holding the instance and the
                                    ' full database name, which are the two values AfterEdit later
                                    ' uses to find it.
                                    objMainCompany = New MainCompany
                                    objMainCompany.strInstanceName = CStr(lbInstances.SelectedItems(i))
                                    objMainCompany.strDatabaseName = tblName
                                    lstMainCompany.Add(objMainCompany)

                                    ' Column 2 shows the name with the prefix removed, and columns
                                    ' 3 and 4 keep the instance and full name that AfterEdit uses
                                    ' as its lookup key. Replace removes every occurrence of the
                                    ' prefix, so with prefix "AB" the name "ABxAB" shows as "x".
                                    With flxDatabases.Rows.Add
                                        .Item(1) = lbInstances.SelectedItems(i)
                                        .Item(2) = tblName.Replace(PL_DatabasePrefix, "")
                                        .Item(3) = lbInstances.SelectedItems(i)
                                        .Item(4) = tblName
                                    End With
                                Loop



                                drDatabases.Close()
                            End Using

                            Exit For

                        Catch ex As Exception
                            ' After a connection or query error the whole load stops, so later
                            ' servers are not loaded. The Finally still closes this connection.
                            MessageBox.Show("Error Loading Related Company Databases. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            blnLoading = False
                            Exit Sub
                        Finally
                            Try
                                If (cConnection.State() <> ConnectionState.Closed) Then
                                    cConnection.Close()
                                End If
                            Catch
                            End Try
                        End Try
                    End If
                Next

            Next

            ' Second pass: each row's database is opened through ReturnEComConnectString with the
            ' full name from column 4. The connect string comes from the last server in oReg whose
            ' formatted name matches column 1.
            Dim ConnectionStringRC As String
            ConnectionStringRC = ""
            For rcRow As Integer = 1 To flxDatabases.Rows.Count - 1
                For Each Settings As NorreLio.QuataRo.Common.clSettingsServers In oReg

                    If StrComp(flxDatabases(rcRow, 1), Settings.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        ConnectionStringRC = Settings.ReturnEComConnectString(flxDatabases(rcRow, 4))
                    End If
                Next

                Dim strVendorsDB As String
                strVendorsDB = ""
                ' Each query runs on its own connection inside Using, so the connection is
                ' disposed even when the query fails.
                Using conn2 = New SqlConnection(ConnectionStringRC)
                    Try
                        conn2.Open()
                        Dim cmd2 = New SqlCommand("SELECT strVendName From tblVendors", conn2)
                        Using r2 = cmd2.ExecuteReader
                            While r2.Read
                                ' Each vendor name is followed by "|", so vendors A and B give
                                ' "A|B|", and no vendors give an empty string.
                                strVendorsDB = strVendorsDB + (r2.Item(0) + "|")
                            End While
                        End Using


                    Catch ex As Exception

                    End Try
                End Using

                ' Any failure while opening or reading is swallowed, so the cell holds whatever
                ' was collected before the failure, possibly an empty string.
                flxDatabases(rcRow, 5) = strVendorsDB

                Dim strPriceDB As String
                strPriceDB = ""
                Using conn2 = New SqlConnection(ConnectionStringRC)
                    Try
                        conn2.Open()
                        Dim cmd2 = New SqlCommand("SELECT strPricelist From tblPriceData", conn2)
                        Using r2 = cmd2.ExecuteReader
                            While r2.Read
                                ' Price list names are joined the same way, with one "|" after
                                ' each.
                                strPriceDB = strPriceDB + (r2.Item(0) + "|")
                            End While
                        End Using

                    Catch ex As Exception

                    End Try
                End Using


                ' As with vendors, a failed query leaves only the text collected before the
                ' failure.
                flxDatabases(rcRow, 6) = strPriceDB
            Next

            ' The flag is cleared before the row-change handler is called directly, once, after
            ' the grid is filled.
            blnLoading = False
            flxDatabases_RowColChange(Nothing, Nothing)
        Catch
            blnLoading = False

        End Try

    End Sub


    ''' <summary>
    ''' Any change in lbInstances' selection reloads the whole grid and both lists from scratch.
    ''' </summary>
    Private Sub cboRelatedCompanyInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInstances.SelectedIndexChanged

        FetchDatabasesForRelatedCompany()


    End Sub

    ''' <summary>
    ''' Forwards the edited cell's row and column to AfterEdit.
    ''' </summary>
    Private Sub flxDatabases_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDatabases.AfterEdit
        AfterEdit(e.Row, e.Col)
    End Sub

    ''' <summary>
    ''' Keeps lstMainCompany in step with the checkbox in column 0: checking a row sets bitSelected
    ''' on the matching MainCompany, and unchecking clears it. Rows whose column 4 is empty or
    ''' whitespace are ignored. It relies on FetchDatabasesForRelatedCompany having filled both the
    ''' grid and the list.
    ''' </summary>
    Private Sub AfterEdit(ByVal Row As Integer, ByVal Col As Integer)

        If Col = 0 Then
            If Not IsNothing(flxDatabases(flxDatabases.RowSel, 4)) AndAlso Not String.IsNullOrWhiteSpace(Convert.ToString(flxDatabases(flxDatabases.RowSel, 4))) Then
                ' Under Option Strict Off the cell value converts to Boolean. The value comes from
                ' the edited Row, while the lookup keys are read from the selected row, RowSel.
                If flxDatabases(Row, Col) Then
                    ' The entry is found by database name and instance, ignoring case.
                    lstMainCompany.Where(Function(m)
                                             Return StrComp(m.strDatabaseName, Convert.ToString(flxDatabases(flxDatabases.RowSel, 4)), CompareMethod.Text) = 0 AndAlso StrComp(m.strInstanceName, Convert.ToString(flxDatabases(flxDatabases.RowSel, 3)), CompareMethod.Text) = 0
                                         End Function).FirstOrDefault().bitSelected = True
                Else
                    lstMainCompany.Where(Function(m)
                                             Return StrComp(m.strDatabaseName, Convert.ToString(flxDatabases(flxDatabases.RowSel, 4)), CompareMethod.Text) = 0 AndAlso StrComp(m.strInstanceName, Convert.ToString(flxDatabases(flxDatabases.RowSel, 3)), CompareMethod.Text) = 0
                                         End Function).FirstOrDefault().bitSelected = False
                End If

                ' Reselects the edited cell after the list is updated.
                flxDatabases.Select(Row, Col)
            End If

        End If
    End Sub
#End Region

End Class
End Namespace

' Keeps the in-memory company settings in step with cell edits in the flxTarget grid. After each
' edit it finds the main company in lstMainCompany whose instance and database names match columns
' 3 and 4 of the row currently selected in flxDatabases. It then finds the related company entries
' whose intCmpAliasID matches the edited row, and copies the new cell value into the field that
' belongs to the edited column. Some columns also rewrite other grid cells or other related
' companies, and the supplier and target price-list columns refuse a value already used on another
' row. Option Strict Off lets Object grid values flow straight into Boolean and String fields
' without explicit casts.
Option Strict Off
Option Explicit On

Imports NorreLio.ObberenComponentsDB.DBCommon
Imports System.Management
Imports System.Security.Cryptography
Imports System.ServiceProcess
Imports NorreLio.ObberenComponentsDB

Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits Form

#Region "Moved Cols"
#End Region

    ''' <summary>
    ''' Row and Col identify the edited flxTarget cell. The lookup depends on flxDatabases.RowSel,
    ''' so the database row must stay selected while the target grid is edited. Each branch expects
    ''' a main company to match, because FirstOrDefault yields Nothing when none does.
    ''' </summary>
    Private Sub AfterEdit_Target(ByVal Row As Object, ByVal Col As Object)
        ' Col arrives as Object and is compared against TargetCols values. Columns without a Case
        ' here change no model state.
        Select Case Col
            Case TargetCols.SyncItems
                ' All related companies sharing the edited row's alias ID are collected, so a
                ' duplicated alias ID updates every copy, not only the first.
                Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                       Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                       mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                       Select mcmp).FirstOrDefault.lstRelatedCmp
                                   Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                ' The checkbox value is taken from the cell as edited, so unticking writes False
                ' back to each match.
                For Each relCmp As RelatedCompanies In tempMainCmp
                    relCmp.bitItemSync = flxTarget.Item(Row, Col)
                Next

            ' Unlike the other branches, this one takes only the first related company with the
            ' alias ID and can also affect companies with other alias IDs.
            Case TargetCols.SyncOnHand
                Dim MainCmpRel = (From mcmp In lstMainCompany
                    Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                    mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                    Select mcmp).FirstOrDefault

                Dim relMainCmp = (From relcmp As RelatedCompanies In MainCmpRel.lstRelatedCmp
                    Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))
                    Select relcmp).FirstOrDefault

                ' The flag is read from column 4 rather than from Col.
                relMainCmp.bitOnHandSync = flxTarget.Item(Row, 4)

                ' When the box is ticked and column 14 is also true, column 6 is copied into
                ' column 5 and becomes this company's location alias. For example, column 6 =
                ' "MAIN" and column 14 = True gives column 5 = "MAIN" and strLocationAlias =
                ' "MAIN".
                If flxTarget.Item(Row, Col) AndAlso flxTarget.Item(Row, 14) Then
                    flxTarget.Item(Row, 5) = flxTarget.Item(Row, 6)
                    relMainCmp.strLocationAlias = flxTarget.Item(Row, 5)
                End If

                ' With column 14 true, whatever column 5 now holds is pushed to every other
                ' related company of the same main company. This happens even when the box was
                ' just unticked and column 5 was not refreshed.
                If flxTarget.Item(Row, 14) Then
                    Dim tempMainCmp = (From relcmp As RelatedCompanies In MainCmpRel.lstRelatedCmp
                                         Where relcmp.intCmpAliasID <> CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                    For Each cmp In tempMainCmp
                        cmp.strLocationAlias = flxTarget.Item(Row, 5)
                    Next
                End If

            ' Same alias-ID lookup as the item branch, writing the customer sync flag.
            Case TargetCols.SyncCustomers
                Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                       Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                       mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                       Select mcmp).FirstOrDefault.lstRelatedCmp
                                   Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                For Each relCmp As RelatedCompanies In tempMainCmp
                    relCmp.bitCustomerSync = flxTarget.Item(Row, Col)
                Next
            ' Same lookup again, writing the credit-limit sync flag.
            Case TargetCols.SyncCreditLimit
                Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                       Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                       mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                       Select mcmp).FirstOrDefault.lstRelatedCmp
                                   Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                For Each relCmp As RelatedCompanies In tempMainCmp
                    relCmp.bitCreditSync = flxTarget.Item(Row, Col)
                Next
            ' Same lookup, writing the price-list sync flag for each match.
            Case TargetCols.SyncPriceList
                Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                       Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                       mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                       Select mcmp).FirstOrDefault.lstRelatedCmp
                                   Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                For Each relCmp As RelatedCompanies In tempMainCmp
                    relCmp.bitPricelistSync = flxTarget.Item(Row, Col)
                Next

                ' Unticking price-list sync blanks grid columns 11 and 13. Only the grid cells are
                ' cleared here; the related company fields behind them are not.
                If Not CBool(flxTarget.Item(Row, Col))
                    flxTarget.Item(Row, 11) = ""
                    flxTarget.Item(Row, 13) = ""
                End If

            ' The edited text becomes the location alias of each matching related company, with no
            ' blank check, so an empty cell sets an empty alias.
            Case TargetCols.LocationDisplay
                Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                       Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                       mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                       Select mcmp).FirstOrDefault.lstRelatedCmp
                                   Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                For Each relCmp As RelatedCompanies In tempMainCmp
                    relCmp.strLocationAlias = flxTarget.Item(Row, Col)
                Next
            Case TargetCols.PriceList
                ' Blank or whitespace-only entries are ignored, so the previously stored price
                ' list stays on the related company.
                If Not String.IsNullOrWhiteSpace(flxTarget.Item(Row, Col))
                    Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                           Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                           mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                           Select mcmp).FirstOrDefault.lstRelatedCmp
                                       Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                    For Each relCmp As RelatedCompanies In tempMainCmp
                        relCmp.strPriceList = flxTarget.Item(Row, Col)
                    Next
                End If

            ' A supplier code may be used by only one row. Blank entries skip both the duplicate
            ' check and the model update.
            Case TargetCols.TargetSupplier
                If Not String.IsNullOrWhiteSpace(flxTarget.Item(Row, Col)) Then
                    Dim strCmp As String = flxTarget.Item(Row, Col)
                    ' Scanning starts at row 1 and runs to the last grid row. The loop does not
                    ' stop at the first match, so each clashing row shows its own message.
                    For x = 1 To flxTarget.Rows.Count - 1
                        ' Rows with an empty cell are skipped, and the edited row is excluded by
                        ' comparing the two row indexes as text.
                        If Len(CStr(flxTarget.Item(x, Col))) > 0 AndAlso StrComp(Row, x,CompareMethod.Text) <> 0 Then
                            ' The comparison ignores case, so "abc" on another row blocks "ABC"
                            ' here. The cell is then cleared and reselected for re-entry.
                            If StrComp(flxTarget.Item(x, Col), strCmp,CompareMethod.Text) = 0
                                flxTarget.Item(Row, Col) = ""
                                flxTarget.Select(Row, Col, True)
                                MessageBox.Show("Supplier (" & strCmp & ") has already been selected for another company.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    Next

                    ' This runs after the duplicate scan, so it reads the cell again. After a
                    ' clash it stores "" as the vendor code, not the rejected value.
                    Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                           Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                           mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                           Select mcmp).FirstOrDefault.lstRelatedCmp
                                       Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                    For Each relCmp As RelatedCompanies In tempMainCmp
                        relCmp.strVendCode = flxTarget.Item(Row, Col)
                    Next
                End If
            ' Same one-row-per-value rule as the supplier column, applied to the target price
            ' list.
            Case TargetCols.TargetPriceList
                If Not String.IsNullOrWhiteSpace(flxTarget.Item(Row, Col)) Then
                    Dim strCmp As String = flxTarget.Item(Row, Col)
                    ' Same case-insensitive scan over rows 1 onward, skipping blank cells and the
                    ' edited row itself.
                    For x = 1 To flxTarget.Rows.Count - 1
                        If Len(CStr(flxTarget.Item(x, Col))) > 0 AndAlso StrComp(Row, x,CompareMethod.Text) <> 0 Then
                            If StrComp(flxTarget.Item(x, Col), strCmp,CompareMethod.Text) = 0
                                flxTarget.Item(Row, Col) = ""
                                flxTarget.Select(Row, Col, True)
                                MessageBox.Show("Pricelist (" & strCmp & ") has already been selected for another company.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    Next

                    ' The cell is reread after the scan, so a rejected duplicate leaves
                    ' strTargetPriceList empty on the matching related companies.
                    Dim tempMainCmp = (From relcmp As RelatedCompanies In (From mcmp In lstMainCompany
                                                                           Where mcmp.strInstanceName = flxDatabases(flxDatabases.RowSel, 3) And
                                                                           mcmp.strDatabaseName = flxDatabases(flxDatabases.RowSel, 4)
                                                                           Select mcmp).FirstOrDefault.lstRelatedCmp
                                       Where relcmp.intCmpAliasID = CInt(flxTarget.Item(Row, TargetCols.intCmpAliasID))).ToList

                    For Each relCmp As RelatedCompanies In tempMainCmp
                        relCmp.strTargetPriceList = flxTarget.Item(Row, Col)
                    Next

                End If
        End Select
    End Sub

End Class
End Namespace

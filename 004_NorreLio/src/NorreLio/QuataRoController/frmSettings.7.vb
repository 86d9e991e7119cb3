' Controls how the settings form's target grid edits its cells, and keeps three groups of controls
' enabled or disabled to follow their checkboxes. The two column enums supply the column indices
' used throughout. Before each edit, the drop-down lists for the price list and supplier columns
' are reloaded from the current target row and from the row selected in the source grid,
' flxDatabases. The edit is then cancelled when the row is locked or its price-list sync is off.
' MainCompany, VectaCompany and RelatedCompanies are plain holders whose Friend properties pass
' through to public auto-properties.
Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Enums"
    ''' <summary>
    ''' Values are flxDatabases column indices counted from 0 at Col0, so SupplierCombo is 5 and
    ''' PriceListCombo is 6.
    ''' </summary>
    Enum SourceCols
        Col0
        InstanceDisplay
        CompanyDisplay
        Instance
        Company
        SupplierCombo
        PriceListCombo
    End Enum
    ''' <summary>
    ''' Values are flxTarget column indices from 0 to 15, so reordering members changes which cell
    ''' every lookup below reads, for example IsEditable at 14.
    ''' </summary>
    Enum TargetCols
        Col0
        Instance
        Company
        SyncItems
        SyncOnHand
        LocationDisplay
        Location
        TargetSupplier
        SyncCustomers
        SyncCreditLimit
        SyncPriceList
        PriceList
        PricelistCombo
        TargetPriceList
        IsEditable
        intCmpAliasID
    End Enum
#End Region
    ''' <summary>
    ''' The three checks below are independent and none sets e.Cancel back to False, so any one of
    ''' them can stop the edit.
    ''' </summary>
    Private Sub flxTarget_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTarget.BeforeEdit
        ' Row 0 never gets combo lists and is never checked.
        If e.Row = 0 Then Exit Sub
        ' The combo lists and the first lock check run for every data row, however the edit
        ' starts.
        If e.Row > 0 Then
            ' ComboList belongs to the whole column, so it is reset on each edit; PriceList takes
            ' its choices from this row's own PricelistCombo cell, which lets rows offer different
            ' lists.
            flxTarget.Cols.Item(TargetCols.PriceList).ComboList = CStr(flxTarget.Item(e.Row, TargetCols.PricelistCombo))
            ' Supplier and target price list choices come from the row selected in flxDatabases,
            ' so every target row shows the same choices until another source row is selected.
            flxTarget.Cols.Item(TargetCols.TargetSupplier).ComboList = CStr(flxDatabases.Item(flxDatabases.RowSel, SourceCols.SupplierCombo))
            flxTarget.Cols.Item(TargetCols.TargetPriceList).ComboList = CStr(flxDatabases.Item(flxDatabases.RowSel, SourceCols.PriceListCombo))
            ' SyncOnHand is skipped here and below, so it stays editable on a locked row; for
            ' example, with IsEditable False, editing Location (23) is cancelled while SyncOnHand
            ' (21) goes through.
            If Not e.Col = TargetCols.SyncOnHand And Not e.Col = TargetCols.TargetSupplier And Not e.Col = TargetCols.LocationDisplay Then
                If flxTarget.Item(e.Row, TargetCols.IsEditable) = False Then e.Cancel = True
            End If
        End If
        ' Price list columns open only when the row's SyncPriceList box is ticked, even on an
        ' editable row.
        If e.Col = TargetCols.PriceList Or e.Col = TargetCols.TargetPriceList Then
            If Not CBool(flxTarget.Item(e.Row, TargetCols.SyncPriceList)) Then
                e.Cancel = True
            End If
        End If
        ' Applies the row lock to the two columns the first check leaves out, so only SyncOnHand
        ' escapes it.
        If e.Col = TargetCols.TargetSupplier Or e.Col = TargetCols.LocationDisplay Then
            If Not CBool(flxTarget.Item(e.Row, TargetCols.IsEditable)) Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The GroupBox4 settings can be changed only while this box is ticked.
    ''' </summary>
    Private Sub chkRelatedCmpSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelatedCmpSync.CheckedChanged
        GroupBox4.Enabled = chkRelatedCmpSync.Checked
    End Sub

    ''' <summary>
    ''' The user id and password boxes are editable only while mail authentication is ticked.
    ''' </summary>
    Private Sub chkPromtekMailAuthenticate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPromtekMailAuthenticate.CheckedChanged
        txtPromtekEmailUserId.Enabled = chkPromtekMailAuthenticate.Checked
        txtPromtekEmailPassword.Enabled = chkPromtekMailAuthenticate.Checked
    End Sub
    ''' <summary>
    ''' The Vecta company setup group is editable only while this box is ticked.
    ''' </summary>
    Private Sub chkVectaSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVectaSync.CheckedChanged
        gbxVectaCompanySetup.Enabled = chkVectaSync.Checked
    End Sub
End Class

''' <summary>
''' Each Friend property reads and writes the public m_ auto-property of the same name, so code may
''' use either name to get the same value.
''' </summary>
Public Class MainCompany
    Property m_strInstanceName As String
    Property m_strDatabaseName As String
    Property m_bitSelected As Boolean
    ''' <summary>
    ''' Holds a reference to the list, so whoever sets or reads lstRelatedCmp shares the same list
    ''' object.
    ''' </summary>
    Property m_lstRelatedCmp As List(Of RelatedCompanies)

    Friend Property strInstanceName As String
        Get
            Return m_strInstanceName
        End Get
        Set(value As String)
            m_strInstanceName = value
        End Set
    End Property
    Friend Property strDatabaseName As String
        Get
            Return m_strDatabaseName
        End Get
        Set(value As String)
            m_strDatabaseName = value
        End Set
    End Property
    Friend Property bitSelected As Boolean
        Get
            Return m_bitSelected
        End Get
        Set(value As Boolean)
            m_bitSelected = value
        End Set
    End Property
    Public Property lstRelatedCmp As List(Of RelatedCompanies)
        Get
            Return m_lstRelatedCmp
        End Get
        Set(value As List(Of RelatedCompanies))
            m_lstRelatedCmp = value
        End Set
    End Property

End Class
''' <summary>
''' Has the same instance, database and selection fields as MainCompany, but no related-company
''' list.
''' </summary>
Public Class VectaCompany
    Property m_strInstanceName As String
    Property m_strDatabaseName As String
    Property m_bitSelected As Boolean

    Friend Property strInstanceName As String
        Get
            Return m_strInstanceName
        End Get
        Set(value As String)
            m_strInstanceName = value
        End Set
    End Property
    Friend Property strDatabaseName As String
        Get
            Return m_strDatabaseName
        End Get
        Set(value As String)
            m_strDatabaseName = value
        End Set
    End Property
    Friend Property bitSelected As Boolean
        Get
            Return m_bitSelected
        End Get
        Set(value As Boolean)
            m_bitSelected = value
        End Set
    End Property
End Class

''' <summary>
''' Holds one related company's sync settings; each Friend property passes through to the matching
''' public m_ auto-property.
''' </summary>
Public Class RelatedCompanies
    Property m_strInstanceName As String
    Property m_strDatabaseName As String

    Property m_strLocations As String
    ''' <summary>
    ''' These five flags default to False, so every sync option stays off until it is set.
    ''' </summary>
    Property m_bitItemSync As Boolean
    Property m_bitOnHandSync As Boolean
    Property m_bitCustomerSync As Boolean
    Property m_bitCreditSync As Boolean
    Property m_bitPricelistSync As Boolean

    Property m_strLocationAlias As String
    Property m_strPriceList As String
    Property m_strVendCode As String
    Property m_strTargetPriceList As String
    Property m_strTargetDatabase As String
    ''' <summary>
    ''' Defaults to 0 until a value is assigned.
    ''' </summary>
    Property m_intCmpAliasID As Integer

    Friend Property strInstanceName As String
        Get
            Return m_strInstanceName
        End Get
        Set(value As String)
            m_strInstanceName = value
        End Set
    End Property
    Friend Property strDatabaseName As String
        Get
            Return m_strDatabaseName
        End Get
        Set(value As String)
            m_strDatabaseName = value
        End Set
    End Property
    Friend Property strLocations As String
        Get
            Return m_strLocations
        End Get
        Set(value As String)
            m_strLocations = value
        End Set
    End Property
    Friend Property bitItemSync As Boolean
        Get
            Return m_bitItemSync
        End Get
        Set(value As Boolean)
            m_bitItemSync = value
        End Set
    End Property
    Friend Property bitOnHandSync As Boolean
        Get
            Return m_bitOnHandSync
        End Get
        Set(value As Boolean)
            m_bitOnHandSync = value
        End Set
    End Property
    Friend Property bitCustomerSync As Boolean
        Get
            Return m_bitCustomerSync
        End Get
        Set(value As Boolean)
            m_bitCustomerSync = value
        End Set
    End Property
    Friend Property bitCreditSync As Boolean
        Get
            Return m_bitCreditSync
        End Get
        Set(value As Boolean)
            m_bitCreditSync = value
        End Set
    End Property
    Friend Property bitPricelistSync As Boolean
        Get
            Return m_bitPricelistSync
        End Get
        Set(value As Boolean)
            m_bitPricelistSync = value
        End Set
    End Property
    Friend Property strLocationAlias As String
        Get
            Return m_strLocationAlias
        End Get
        Set(value As String)
            m_strLocationAlias = value
        End Set
    End Property
    Friend Property strPriceList As String
        Get
            Return m_strPriceList
        End Get
        Set(value As String)
            m_strPriceList = value
        End Set
    End Property
    Friend Property strVendCode As String
        Get
            Return m_strVendCode
        End Get
        Set(value As String)
            m_strVendCode = value
        End Set
    End Property
    Friend Property strTargetPriceList As String
        Get
            Return m_strTargetPriceList
        End Get
        Set(value As String)
            m_strTargetPriceList = value
        End Set
    End Property
    Friend Property strTargetDatabase As String
        Get
            Return m_strTargetDatabase
        End Get
        Set(value As String)
            m_strTargetDatabase = value
        End Set
    End Property
    Friend Property intCmpAliasID As Integer
        Get
            Return m_intCmpAliasID
        End Get
        Set(value As Integer)
            m_intCmpAliasID = value
        End Set
    End Property

End Class

End Namespace

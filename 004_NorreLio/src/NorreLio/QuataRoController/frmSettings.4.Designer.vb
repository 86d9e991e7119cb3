Namespace NorreLio.QuataRoController
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudPromtekSyncTimeOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPromtekSyncInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboPromtekDbName As System.Windows.Forms.ComboBox
    Friend WithEvents lblPromtekSyncTimeOut As System.Windows.Forms.Label
    Friend WithEvents lblPromtekSyncInterval As System.Windows.Forms.Label
    Friend WithEvents lblPromtekDbName As System.Windows.Forms.Label
    Friend WithEvents gbEmailSettings As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPromtekEmailTest As System.Windows.Forms.Button
    Friend WithEvents txtPromtekEmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPromtekEmailPassword As System.Windows.Forms.Label
    Friend WithEvents txtPromtekEmailUserId As System.Windows.Forms.TextBox
    Friend WithEvents lblPromtekEmailUserId As System.Windows.Forms.Label
    Friend WithEvents chkPromtekMailAuthenticate As System.Windows.Forms.CheckBox
    Friend WithEvents txtPromtekEmailFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblPromtekEmailFrom As System.Windows.Forms.Label
    Friend WithEvents txtPromtekEmailServer As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblPromtekEmailServer As System.Windows.Forms.Label
    Friend WithEvents txtPromtekEmailTo As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblPromtekEmailTo As System.Windows.Forms.Label
    Friend WithEvents tpgVRCI As System.Windows.Forms.TabPage
    Friend WithEvents gpRelatedCompanyServerSettings As System.Windows.Forms.GroupBox
    Friend WithEvents chkRelatedCmpSync As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents flxTarget As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gbxECOMSync As System.Windows.Forms.GroupBox
    Friend WithEvents chkSyncItemOnHand As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyncCustomers As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyncItems As System.Windows.Forms.CheckBox
    Friend WithEvents flxDatabases As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lbInstances As System.Windows.Forms.ListBox
    Friend WithEvents lblRelatedCompanySyncTimeoutSec As System.Windows.Forms.Label
    Friend WithEvents nudRelatedCompanySyncTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelatedCompanySyncTimeout As System.Windows.Forms.Label
    Friend WithEvents lblRelatedCompanySyncIntervalMin As System.Windows.Forms.Label
    Friend WithEvents nudRelatedCompanySyncInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelatedCompanySyncInterval As System.Windows.Forms.Label
    Friend WithEvents lblRelatedCompanyDatabaseName As System.Windows.Forms.Label
    Friend WithEvents lblRelatedCompanyInstanceName As System.Windows.Forms.Label
    Friend WithEvents lblSelectedDatabase As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkEnableLocalBak As System.Windows.Forms.CheckBox
    Friend WithEvents chkEasyRosterSync As System.Windows.Forms.CheckBox
    Friend WithEvents chkPromtekIntegration As System.Windows.Forms.CheckBox
    Friend WithEvents tpgVecta As TabPage
    Friend WithEvents gbxVectaServerSettings As GroupBox
    Friend WithEvents gbxVectaCompanySetup As GroupBox
    Friend WithEvents chkVectaSync As CheckBox
    Friend WithEvents flxVectaDatabases As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label36 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents gbxVectaSyncFrequency As GroupBox
    Friend WithEvents Label40 As Label
    Friend WithEvents nudVectaTimeout As NumericUpDown
    Friend WithEvents Label41 As Label
    Friend WithEvents dtpVectaOnceTime As DateTimePicker
End Class
End Namespace

' Declares the main menu form's fields and lifetime, and leaves its layout and event handling to
' the rest of the partial class. The form's controls are declared WithEvents so that handlers can
' bind to them. Alongside them sit per-instance state: a list of duplicate invoice strings,
' settings flags and currency strings, two document counters and an encryption helper. The
' constructor must run InitializeComponent before any control is used, and Dispose releases the
' component container before handing off to the base form.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.Net.Mail
Imports NorreLio.ObberenDBCom
Imports NorreLio.ObberenStandardFunctions
Imports NorreLio.ObberenSecurity

Namespace NorreLio.QuataRoController
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These control fields stay Nothing until InitializeComponent assigns them, and WithEvents
    ''' lets Handles clauses attach to whichever instance is assigned.
    ''' </summary>
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picObberen As System.Windows.Forms.PictureBox
    Friend WithEvents txtFocus As System.Windows.Forms.TextBox
    Friend WithEvents ofdDecrypt As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdAttachLoc As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ServControl As System.ServiceProcess.ServiceController
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents picStopped As System.Windows.Forms.PictureBox
    Friend WithEvents picRunning As System.Windows.Forms.PictureBox
    Friend WithEvents picWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optStart As System.Windows.Forms.RadioButton
    Friend WithEvents optStop As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lvwMenu As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnEN As System.Windows.Forms.Button
    Friend WithEvents btnDO As System.Windows.Forms.Button
    Friend WithEvents btnCS As System.Windows.Forms.Button
    Friend WithEvents btnOP As System.Windows.Forms.Button
    Friend WithEvents btnALL As System.Windows.Forms.Button

    Private Const Ownership2017 As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"

    ''' <summary>
    ''' Each form instance starts with its own empty list, which keeps insertion order and allows
    ''' repeated entries.
    ''' </summary>
    Dim lstDuplicateInvoices As New List(Of String)

    ''' <summary>
    ''' Until code assigns them, readers of these settings see False and empty strings.
    ''' </summary>
    Dim PL_ManStandardCost As Boolean = False
    Dim PL_NonIntegratedStock As Boolean = False
    Dim PL_DAFromSO As Boolean = False
    Dim PL_HomeCurrencyCode As String = String.Empty
    Dim PL_HomeCurrencyName As String = String.Empty
    Dim PL_HomeCurrencySymbol As String = String.Empty
    Dim PL_DepartmentsEnabled As Boolean = False
    ''' <summary>
    ''' Both counters start at zero for each new form instance.
    ''' </summary>
    Dim lngNextDocNumber As Long = 0
    Dim lngNextWIPNumber As Long = 0
    ''' <summary>
    ''' The helper is created when the form is constructed, before the constructor body runs.
    ''' </summary>
    Dim oEnc As New clEncryption

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base form is still disposed even if releasing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose, and the Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace

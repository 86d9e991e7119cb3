Imports System.Security.Permissions


Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRo.ERServer
Imports NorreLio.QuataRo.PODServer
Imports NorreLio.QuataRo.VRCIServer
Imports NorreLio.QuataRo.EASYROSTERServer
Imports NorreLio.QuataRo.VectaServer

Namespace NorreLio.QuataRoController
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optVectaEvery As System.Windows.Forms.RadioButton
    Friend WithEvents optVectaOnce As System.Windows.Forms.RadioButton
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents nudVectaHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboVectaInstanceName As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Because the field is not declared WithEvents, events from this object cannot be bound with
    ''' Handles clauses and must use AddHandler.
    ''' </summary>
    Private oReg As clSettings
    ''' <summary>
    ''' The company databases' name prefix, as the service's PL_DatabasePrefix.
    ''' </summary>
    Private PL_DatabasePrefix As String = "paldb"
    ''' <summary>
    ''' These list fields start as Nothing until assigned. Calling Add or For Each before assignment
    ''' throws NullReferenceException rather than behaving as an empty list.
    ''' </summary>
    Private lstRelatedCompany As List(Of RelatedCompanies)
    Private lstMainCompany As List(Of MainCompany)
    Private lstVectaCompany As List(Of VectaCompany)
    ''' <summary>
    ''' Starts as False because Boolean fields default to False.
    ''' </summary>
    Private blnLoading As Boolean

End Class
End Namespace

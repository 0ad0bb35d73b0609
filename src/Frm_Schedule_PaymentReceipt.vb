' Declares the Windows Form's controls, its form-level state and its construction and disposal.
' The fields cover voucher type, voucher and party selectors, amount totals and a difference box,
' a MySQL command, adapter and dataset, and visibility, caption and type settings. The constructor
' builds the controls, and Dispose releases the component container.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.String
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports iGreen.Controls.uControls.uLabelX
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit dispose, not from finalization, and
            ' only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls. The controls are
    ''' assigned when InitializeComponent runs.
    ''' </summary>
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_StatusSelectedDebits As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel11 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCredits As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_ListFilter As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_VoucherType As System.Windows.Forms.Label
    Friend WithEvents Cmb_VoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Voucher As Label
    Friend WithEvents SlcMultiCombo_Voucher As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Party As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_PartyName As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Txt_EntryAmountTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Txt_Difference As TextBox
    Friend WithEvents Tb_AddJvMultipleD As ToolStripButton
    Friend WithEvents Tlp_2 As TableLayoutPanel
    Friend WithEvents Lbl_TransActualAmount As Label
    Friend WithEvents Lbl_TransActualDate As Label
    Friend WithEvents Txt_TransActualAmount As TextBox
    Friend WithEvents Dt_TransActualDate As DateTimePicker

    ''' <summary>
    ''' A class-level Dim is Private in VB, so these fields are visible only inside this form,
    ''' unlike the Public ones below.
    ''' </summary>
    Dim RowPosition As Long
    Dim AddorEdit As String
    ''' <summary>
    ''' These are created once per form instance, before the constructor body runs, so the same
    ''' command, dataset and adapter are shared across the form's lifetime.
    ''' </summary>
    Dim sqlCmd_JV As New MySqlCommand
    Dim ds_JV As New DataSet
    Dim da_JV As New MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' Public fields can be read or assigned by any code that holds a reference to the form.
    ''' </summary>
    Public PartyVoucherType_Id As Integer
    Public Party_Visible As Integer
    Public Against_VoucherTypeId As String
    Public CurrencyVoucherType_Id As Integer
    Public Currency_Visible As Integer
    Public CurrencyDefault_Id As Integer
    Public PrintType_Id As Integer
    Dim TransActualDate_Visible As Integer
    Dim TransActualAmount_Visible As Integer
    Dim TransActualDate_Caption As String
    Dim TransActualAmount_Caption As String

    ''' <summary>
    ''' InitializeComponent creates the controls, so any code that touches them must run after this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

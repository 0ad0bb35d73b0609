' Declares the designer-managed half of a Windows Forms window: its controls are date pickers,
' combo boxes, three slcMultiCombo pickers, a tree view, a data grid, a tool strip, panels, labels
' and buttons. The constructor builds the controls through InitializeComponent, and Dispose
' releases the components container before handing off to the base form. The private fields hold
' integer ids and flags, a date mode, a selection string and a MySQL command, adapter and dataset.
' Each starts at its type default (zero, False or Nothing), except SelectedItems, which is given
' an initial value.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form dispose even if releasing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not during
            ' finalization, and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last so the base form tears down its handle and child controls after
            ' the container is gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses, and the
    ''' binding follows any reassignment of the field.
    ''' </summary>
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowLedger As System.Windows.Forms.Button
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowBalances As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowBills As System.Windows.Forms.Button
    Friend WithEvents Cmb_IncludeBalances As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_Zerobalance As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmd_SendSMS As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_ShowBalances_6Col As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_Building As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Building As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Rep As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Rep As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowSummary2Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowBalancesWA As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_ShowLedgerWA As System.Windows.Forms.Button
    Friend WithEvents Cmb_Detailed As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Detailed As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts as False until code in the class sets it.
    ''' </summary>
    Private Account_Found As Boolean
    Dim RefreshAction As Integer
    ''' <summary>
    ''' The eight PrintType ids default to 0 and stay there unless assigned elsewhere in the class.
    ''' </summary>
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    Dim PrintType3_Id As Integer
    Dim PrintType4_Id As Integer
    Dim PrintType5_Id As Integer
    Dim PrintType6_Id As Integer
    Dim PrintType7_Id As Integer
    Dim PrintType8_Id As Integer
    Private Party_VoucherTypeId As Integer
    Private zone_VoucherTypeId As Integer
    Private location_VoucherTypeId As Integer
    Private fill_treeview_id As Integer
    Private BuildingVoucherType_Id As Integer
    Private Subscription_visible As Integer
    ''' <summary>
    ''' Unlike the other voucher type ids this one is a String, so it defaults to Nothing rather
    ''' than 0.
    ''' </summary>
    Private rep_VoucherTypeId As String
    Private DeliveryRoute_VouchertypeId As Integer
    Private DeliveryRoute_Caption As String
    ''' <summary>
    ''' The command, adapter and dataset are held in fields so they outlive a single method call;
    ''' each is Nothing until assigned.
    ''' </summary>
    Private sql_Coa As MySqlCommand
    Private Ds_Coa As DataSet
    Private Da_Coa As MySqlDataAdapter
    Private Multidimensional_Address As Integer
    Private CustTypeVouchertype_Id As Integer
    Private Detailed_Visible As Integer
    Private ZeroValueTransInLedger_Visible As Integer
    Private ds_cust1 As DataSet
    Private DevelopedBy_visible As Integer

    ''' <summary>
    ''' Initialized to an empty string rather than Nothing, so string operations on it do not hit a
    ''' null reference before it is first set.
    ''' </summary>
    Private SelectedItems As String = ""
    Private DateCase As Integer

    ''' <summary>
    ''' InitializeComponent must run before any code touches the controls, because every control
    ''' field above is Nothing until it runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class

' Declares the designer half of a Windows Forms window for sale and purchase entries. It holds the
' controls: result grids for purchases, sales and totals, toolbars for record actions and
' navigation, entry fields for date, transaction type, party, item, quantity and rate, and date
' and type filters for finding records. It also holds the per-form MySQL command, adapter and
' dataset, plus private settings fields. The constructor calls InitializeComponent first, and
' Dispose frees the component container before the base form is disposed.
Imports System.ComponentModel
Imports System.Data.Common
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.Interaction
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SalePurchaseSinglePage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the form's other partial code bind to these controls.
    ''' Assigning a new control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Grd_ResultsPurchase As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Tb_CmbFiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_Folio As System.Windows.Forms.Label
    Friend WithEvents Txt_Qty As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ContactPerson As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BalQty As System.Windows.Forms.Label
    Friend WithEvents Lbl_AvgCost As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Item As System.Windows.Forms.Label
    Friend WithEvents Lbl_Party As System.Windows.Forms.Label
    ''' <summary>
    ''' Txt_Amount, Txt_AvgCost, Txt_BalQty and Txt_GainLoss are Labels despite the Txt_ prefix, so
    ''' users cannot type into them; only code sets their text.
    ''' </summary>
    Friend WithEvents Txt_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_AvgCost As System.Windows.Forms.Label
    Friend WithEvents Txt_BalQty As System.Windows.Forms.Label
    Friend WithEvents Txt_GainLoss As System.Windows.Forms.Label
    Friend WithEvents Cmb_TransType As System.Windows.Forms.ComboBox
    Friend WithEvents Dt_Dated As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The item picker is typed as slcMultiCombo.slcMultiCombo rather than a standard ComboBox, so
    ''' its members come from that library.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Cmb_TransTypeFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Grd_Totals As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lst_Party As System.Windows.Forms.ListBox
    Friend WithEvents Lst_items As System.Windows.Forms.ListBox
    Friend WithEvents Cmb_Party As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer_Results As System.Windows.Forms.SplitContainer
    Friend WithEvents Grd_ResultsSale As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Long gives the row position a 64-bit range, while the other counters here are Integer.
    ''' </summary>
    Private RowPosition As Long
    ''' <summary>
    ''' AddorEdit is Public, so code outside this form can read or set it; until assigned it is
    ''' Nothing.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' The command, dataset and adapter are created by field initializers, so each form instance
    ''' gets its own. They exist before the constructor body runs. Dim at class level makes the
    ''' dataset and adapter private, like the command.
    ''' </summary>
    Private SqlCmd_SalePurchase As New MySqlCommand
    Dim ds_SalePurchase As New DataSet
    Dim da_SalePurchase As New MySqlDataAdapter
    ''' <summary>
    ''' These Integer fields start at 0 until assigned, including the *_Visible ones, which are
    ''' numbers rather than Booleans.
    ''' </summary>
    Private VoucherType_Id As Integer
    Private Supp_VoucherTypeId As Integer
    Private Cust_VoucherTypeId As Integer
    Private Item_VouchertypeId As Integer
    Private AvgCost_Visible As Integer
    Private BalQty_Visible As Integer
    ''' <summary>
    ''' StartupTab_Name is Nothing until assigned.
    ''' </summary>
    Private StartupTab_Name As String
    Private AutoRefreshAfterDataManipulation As Integer
    Private PrintType_Id As Integer

    ''' <summary>
    ''' InitializeComponent must run before anything else in the constructor, so later code finds
    ''' the controls in place.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' components throws.
        Try
            ' Components are disposed only on an explicit Dispose call, not from a finalizer
            ' (disposing False). The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form's Dispose runs last, after this form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

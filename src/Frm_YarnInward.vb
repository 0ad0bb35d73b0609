' Declares the designer-side half of a Windows Forms window for recording yarn inward entries. It
' holds the controls for the entry tab (party, yarn count and brand, bags, cone weight, bag
' packing, unit, date), the list tab (id and date range filters with a results grid), the status
' tab (party history and balance), a setup grid, and the toolbars for adding, editing, saving,
' deleting, navigating and printing. It also holds form-level state that the other half of the
' class uses: a MySQL command, adapter and dataset created once per form, plus record-position,
' mode and id fields. Construction runs InitializeComponent, and Dispose releases the component
' container before the base form disposes.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Text.UnicodeEncoding
Imports System.Text.Encoding
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_YarnInward
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only if the container was ever created; on the finalizer path disposing is False and
            ' the container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and child controls here, so this call must
            ' always be reached.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets handlers in the other half of the class attach through
    ''' Handles clauses, and Friend makes them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Cmb_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_ConeWt As System.Windows.Forms.TextBox
    Friend WithEvents Txt_BagPacking As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CustomerId As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents Txt_IdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_IdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Zone As System.Windows.Forms.Label
    Friend WithEvents Tab_mainStatus As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowPartyHistory As System.Windows.Forms.Button
    Friend WithEvents Lbl_PartyHistory As System.Windows.Forms.Label
    Friend WithEvents Grd_PartyHistory As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Cellno As System.Windows.Forms.Label
    Friend WithEvents Lbl_FaxNo As System.Windows.Forms.Label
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
    ''' <summary>
    ''' A text box hosted directly in the main toolbar, separate from the entry-tab fields.
    ''' </summary>
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Lbl_PhoneNo As System.Windows.Forms.Label
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_Party As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_CustomerFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ZoneFind As System.Windows.Forms.Label
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Txt_StandingCount and Txt_StandingAt are ToolStripLabels despite their prefix, so they only
    ''' display values and cannot take typed input.
    ''' </summary>
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_Folio As System.Windows.Forms.Label
    Friend WithEvents Dt_Dated As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_PartyNameAddressStatus As System.Windows.Forms.Label
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_ContactPerson As System.Windows.Forms.Label
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SlcMultiCombo_YarnCount As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_YarnBrand As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_Bags As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Txt_TotalWeight is a Label, not a TextBox, so the total weight is shown to the user but
    ''' cannot be edited directly.
    ''' </summary>
    Friend WithEvents Txt_TotalWeight As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents SlcMultiCombo_BrandFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_YarnFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Class-level Dim fields are Private; this Long starts at 0 until code assigns a row position.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' Holds the current mode as a string and is Nothing until first assigned.
    ''' </summary>
    Dim AddorEdit As String
    ''' <summary>
    ''' These three MySQL objects are created by field initializers, which run before the
    ''' constructor body and therefore before InitializeComponent. Each form instance gets its own
    ''' set, and every method of the form shares it.
    ''' </summary>
    Dim sqlCmd_customer As MySqlCommand = New MySqlCommand
    Dim ds_customer As DataSet = New DataSet
    Dim da_customer As MySqlDataAdapter = New MySqlDataAdapter
    ''' <summary>
    ''' Starts as False, the Boolean default, until code sets it.
    ''' </summary>
    Dim Loading As Boolean
    ''' <summary>
    ''' These Integer ids all start at 0 and keep that value until code assigns them.
    ''' </summary>
    Dim RecordOwner_UserId As Integer
    Dim voucherType_Id As Integer
    Dim PartyVouchertype_Id As Integer
    Dim YarnVoucherType_Id As Integer
    Dim BrandVoucherType_Id As Integer
    Dim UnitReadOnly_Id As Integer
    Dim PrintType_Id As Integer

    ''' <summary>
    ''' Field initializers have already run when this body starts, so the MySQL objects exist before
    ''' the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

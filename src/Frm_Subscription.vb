' Partial Windows Forms class that declares the form's controls and its working fields, and
' handles their setup and teardown. The declared controls include two panels, each with radio
' buttons, text boxes, date pickers and an OK/Cancel toolstrip. Alongside them it holds two
' independent MySQL command/adapter/DataSet trios, and public integer and string settings a caller
' can assign before showing the form. The constructor runs InitializeComponent, and Dispose
' releases the component container before the base form.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer path
            ' where disposing is False, and only if a container was ever created.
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
    ''' WithEvents lets Handles clauses in this class attach to these controls; each field stays
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Rb_FixedDate As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_EndingDatePlus As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_StartingDatePlus As System.Windows.Forms.RadioButton
    Friend WithEvents Dt_UpdateEndingDateFixed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_StartingDatePlusYear As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_EndingDatePlusYear As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionUpdateRateSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_ExtendSubscription As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_EndingDatePlusYearExtendSubscription As System.Windows.Forms.TextBox
    Friend WithEvents Rb_EndingDatePlusExtendSubscription As System.Windows.Forms.RadioButton
    Friend WithEvents Dt_ExtendSubscriptionFixed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Rb_FixedDateExtendSubcription As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ExtendSubscriptionCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ExtendSubscriptionOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_UpdateRate As System.Windows.Forms.Panel
    Friend WithEvents Txt_PreviousRatePlus_UpdateRate As System.Windows.Forms.TextBox
    Friend WithEvents Rb_PreviousRatePlus_UpdateRate As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_FixedRate_UpdateRate As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmd_UpdateRateCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_UpdateRateOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_FixedRate_UpdateRate As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public so the opener can set it before showing the form; it is Nothing until assigned.
    ''' </summary>
    Public StartupInstructions As String

    ''' <summary>
    ''' Starts at 0 like any numeric field until code sets it.
    ''' </summary>
    Dim RowPosition As Long
    Dim AddorEdit As String  'Captures whether its an Add or Edit after Add or Edit Button is Clicked.

    '=================================subscription master declaration================================='
    Dim sqlCmd_subscription As New MySqlCommand
    ''' <summary>
    ''' These field initializers run when the form is constructed, before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Dim ds_subscription As New DataSet
    Dim da_subscription As New MySqlDataAdapter
    ''' <summary>
    ''' Declared without a size, so the array is Nothing until code allocates it.
    ''' </summary>
    Dim rb_() As Label
    Private groupbx_ro As Panel

    '=================================Barcode Declaration================================='  
    Public Party_VoucherTypeId As String
    ''' <summary>
    ''' Public settings default to Nothing or 0 unless the caller assigns them.
    ''' </summary>
    Public Item_VoucherTypeId As String
    Public BarcodeActive As Integer

    '=================================Menu Icon Declaration================================='  
    Public QtyPositve As Integer
    Public RateColumnVisible As Integer
    Public TaxColumnVisible As Integer
    Public PrintType_Id As Integer
    Public LetterHead_Id As Integer
    Public LetterHeadEnabled As Integer
    Public Location_Id As Integer 'user location
    Public PartyHistory_Visible As Integer  'Party History Ledger
    Public PartyBalance_Visible As Integer 'Party Feeding Invoice(TryAddPartyToList)
    Public ClipBoard_Enabled As Integer
    Public Currency_Visible As Integer
    Public CurrencyVoucherType_Id As Integer
    Public Middleman_VoucherTypeId As Integer
    Public Rep_VoucherTypeId As Integer
    Public Location_VoucherTypeId As Integer
    ''' <summary>
    ''' Private, so unlike the public settings above it can only be set from inside this class.
    ''' </summary>
    Private IdM_Clipboard As Integer
    Private RecordOwner_UserId As Integer
    '=================================grid_results================================'

    Dim Cmd_Results As New MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter

    ''' <summary>
    ''' InitializeComponent must run first here, since any control access before it would hit a
    ''' Nothing field.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

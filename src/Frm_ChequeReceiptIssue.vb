' Declares a Windows form whose fields hold its toolbar, grid, combo-box and label controls, a
' large set of Integer, Long and String settings, and one MySQL command, dataset and adapter
' shared by the whole instance. The constructor runs InitializeComponent before anything else, so
' the WithEvents control fields are in place before any handler can fire. Dispose releases the
' designer's component container only during explicit disposal, then always hands off to the base
' form. The Imports line is what lets the MySqlCommand and MySqlDataAdapter fields below be named
' without their namespace.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers attach to these controls through Handles clauses, and
    ''' assigning a new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Paste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents TbActionVoidCancelled As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_CustId As System.Windows.Forms.TextBox
    Friend WithEvents Tlp2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_CustomerDetail As System.Windows.Forms.Label
    Friend WithEvents Lbl_CustomerCellNo As System.Windows.Forms.Label
    Friend WithEvents Lbl_SlcMultiComboCustomer As System.Windows.Forms.Label
    Friend WithEvents Txt_CustFindId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ForwardToAnotherAccountFindId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ZoneFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Chk_ZoneFind As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_ZoneFind As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_BuildingFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Chk_BuildingFind As System.Windows.Forms.CheckBox
    Friend WithEvents Tb_ActionSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabMain_Subscription As System.Windows.Forms.TabPage
    Friend WithEvents Tb_Subscription As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_SubscriptionAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SubscriptionDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SubscriptionEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Subscription As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_ShowSubscription As System.Windows.Forms.Button
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_TotalDiscount As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a Label rather than a TextBox despite its prefix, so the user cannot type into
    ''' it and only code changes its text.
    ''' </summary>
    Friend WithEvents Txt_TotalDiscount As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalTax As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a Label, so it is read-only to the user in the same way as Txt_TotalDiscount.
    ''' </summary>
    Friend WithEvents Txt_TotalTax As System.Windows.Forms.Label
    Friend WithEvents Lbl_PaidFromBanksFind As System.Windows.Forms.Label
    Friend WithEvents Cmb_PaidFromBanksFind As System.Windows.Forms.ComboBox
    Friend WithEvents TbActionCleared As System.Windows.Forms.ToolStripButton

    Private RowPosition As Long
    Public AddorEdit As String
#Region "mySql"
    ''' <summary>
    ''' Each of these three is created once, when the form is constructed, and is not recreated per
    ''' query, so every member works on the same command, adapter and dataset, and tables left in
    ''' ds_SaleReceipt stay there until something clears them.
    ''' </summary>
    Dim sqlCmd_SaleReceipt As MySqlCommand = New MySqlCommand
    Dim ds_SaleReceipt As DataSet = New DataSet
    Dim da_SaleReceipt As MySqlDataAdapter = New MySqlDataAdapter
#End Region

    ''' <summary>
    ''' Declared with no bounds, so the array is Nothing until it is assigned or ReDim'd, and
    ''' indexing it before then throws a NullReferenceException.
    ''' </summary>
    Dim rb_() As Label
    ''' <summary>
    ''' Like rb_, this has no initializer and stays Nothing until a panel is assigned to it.
    ''' </summary>
    Dim groupbx_ro As Panel

    ''' <summary>
    ''' Public, so any code holding a reference to the form can set these before or after it is
    ''' shown.
    ''' </summary>
    Public Party_VoucherTypeId As String
    Public ReceiptAgainst_VoucherTypeId As String

    ''' <summary>
    ''' None of these settings has an initializer, so every Integer and Long field starts at 0 and
    ''' every String field starts as Nothing.
    ''' </summary>
    Public AmountPositve As Integer

    Public TaxColumnVisible As Integer
    Public PrintType_Id As Integer
    Public AccLedgerEffect As Integer
    Public LetterHead_Id As Integer
    Public LetterHeadEnabled As Integer
    Public PartyHistory_Visible As Integer
    Public PartyBalance_Visible As Integer
    Public LocationEnabled As Integer
    Public MiddlemanEnabled As Integer
    Public RepEnabled As Integer
    Public ChqDated_Visible As Integer
    Public ChqDetail_Visible As Integer
    Public Remarks_Visible As Integer
    Public Amount_Visible As Integer
    Public Disc_Visible As Integer
    Public TaxDed_Visible As Integer
    Public ChqClearanceStatus_Visible As Integer

    Public Amount_Caption As String
    Public Disc_Caption As String
    Public TaxDed_Caption As String
    Public ChqDated_Caption As String
    Public ChqDetail_Caption As String
    Public Remarks_Caption As String
    Public PaidFromBank_Visible As Integer

    Public Book_VoucherTypeId As Integer
    Public BookType_Id As Integer
    Public ChequeStatus_VoucherTypeId As Integer
    Public ChqStatusCoaId_Default As Long
    Public Location_Id As Long
    Public Middleman_Id As Long
    Public Rep_Id As Long
    Public ChqStatusId_Default As Long
    ''' <summary>
    ''' The Private settings from here down can be read and changed only by code inside this class,
    ''' including its other partial parts.
    ''' </summary>
    Private Forward_Actiontype As Integer

    Private LetterHead_Visible As Integer
    Private Ref_Visible As Integer
    Private Date_Visible As Integer
    Private PartyCodeSearch_Visible As Integer
    Private PartySearch_Visible As Integer
    Private PartyDetail_Visible As Integer
    Private PartyCellNo_Visible As Integer
    Private PartyType_Visible As Integer
    Private Location_Visible As Integer
    Private Middleman_Visible As Integer
    Private Rep_Visible As Integer

    Private LetterHead_Caption As String
    Private Ref_Caption As String
    Private Date_Caption As String
    Private PartyCodeSearch_Caption As String
    Private PartySearch_Caption As String
    Private PartyDetail_Caption As String
    Private PartyCellNo_Caption As String
    Private PartyType_Caption As String
    Private Location_Caption As String
    Private Middleman_Caption As String
    Private Rep_Caption As String

    Private Multidimensional_Address As Integer
    Private Zone_Caption As String
    Private ZoneVoucherType_Id As Integer
    Private BuildingVoucherType_Id As Integer
    Private Subscription_visible As Integer
    Private Subscription_VoucherTypeId As Integer
    Private BarcodeActive As Integer
    Private RateColumnVisible As Integer
    Private location_VoucherTypeId As Integer
    Private middleman_VoucherTypeId As Integer
    Private rep_VoucherTypeId As Integer
    Private Currency_Visible As Integer
    Private CurrencyVoucherType_Id As Integer
    Private RecordOwner_UserId As Integer

    ''' <summary>
    ''' Because it is an Integer with no initializer, this starts at 0 on every new instance of the
    ''' form.
    ''' </summary>
    Private SetupVoucherTypeDone As Integer

    ''' <summary>
    ''' InitializeComponent is called first, so the control fields above are created and laid out
    ''' before the constructor returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone. The Nothing check covers a form that never got a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

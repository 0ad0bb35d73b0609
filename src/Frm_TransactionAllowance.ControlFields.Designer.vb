Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so the component
            ' container is left alone and only the base class cleans up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form release its window handle and controls even if disposing
            ' the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field here gets its Handles clauses wired whenever the field is assigned.
    ''' Assigning a new control detaches the handlers from the old one and attaches them to the new
    ''' one, so controls should be swapped through these fields.
    ''' </summary>
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionDeleteSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TbActionActivate As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbActionDeActivate As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SlcMultiCombo_CustFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_CustFind As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Txt_NameFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NameFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_ValidOnDate As System.Windows.Forms.Label
    Friend WithEvents Txt_IdTo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_IdTo As System.Windows.Forms.Label
    Friend WithEvents Txt_IdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_IdFrom As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Txt_TransAllowanceId As System.Windows.Forms.TextBox
    Friend WithEvents Tb_CmbFiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Tlp_GainLedgerAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tab_Options As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_TransName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DtFrom As System.Windows.Forms.Label
    Friend WithEvents Lbl_DtTo As System.Windows.Forms.Label
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_LessAmount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_Tier1LessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_TransType As System.Windows.Forms.Label
    Friend WithEvents Cmb_TransType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_STN As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Tier4LessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3LessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2LessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Tier4MinQtyLessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3MinQtyLessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2MinQtyLessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier1MinQtyLessAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Tlp_LessPercent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Tier1LessPercent As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier4MinQtyLessPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3MinQtyLessPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2MinQtyLessPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier1MinQtyLessPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Tier4LessPercent As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3LessPercent As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2LessPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Tlp_FixedRate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Tier1FixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier4MinQtyFixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3MinQtyFixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2MinQtyFixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier1MinQtyFixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_Tier4FixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier3FixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Tier2FixedRate As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Tlp_BuyXgetYfree As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_QtyFree As System.Windows.Forms.TextBox
    Friend WithEvents Txt_TransQty As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ItemFree As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmb_UnitFree As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Dt_ValidOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmb_TransTypeFind As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_TransTypeFind As System.Windows.Forms.Label
    Friend WithEvents Tlp_Customers As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CustomerSingle As slcMultiCombo.slcMultiCombo
    Friend WithEvents Rb_CustomerSingle As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_CustomersAll As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_CustomersMultiple As System.Windows.Forms.RadioButton
    Friend WithEvents Tlp_Items As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Rb_ItemsMultiple As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_ItemSingle As System.Windows.Forms.RadioButton
    Friend WithEvents SlcMultiCombo_ItemSingle As slcMultiCombo.slcMultiCombo
    Friend WithEvents Rb_ItemsAll As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_TraderOfferPercent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_TradeOfferPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tlp_DistDiscPercent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_DistDiscPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Tlp_SoleDiscPercent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_SoleDiscPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Grd_CustSelected As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_AddCustSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_RemoveCustSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_AddItemSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_RemoveItemSelected As System.Windows.Forms.Button
    Friend WithEvents Rb_ItemsMultipleCategories As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_ItemsMultipleClasses As System.Windows.Forms.RadioButton
    Friend WithEvents Grd_ItemCategoriesSelected As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_ItemClassesSelected As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_AddItemCategoriesSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_AddItemClassesSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_RemoveItemCategoriesSelected As System.Windows.Forms.Button
    Friend WithEvents Cmd_RemoveItemClassesSelected As System.Windows.Forms.Button
    Friend WithEvents Grd_ItemSelected As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' This is a Long. Assigning it to an Integer property such as a row index needs a narrowing
    ''' conversion, which overflows above Integer.MaxValue.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' This is Public and starts as Nothing, so code outside this form may set it before the form
    ''' is shown. In VB, comparing it with = treats Nothing as an empty string.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' This command, dataset and adapter are created once with the form and live as long as it
    ''' does. Each query that reuses them works on the same instances, so rows left in
    ''' ds_TransAllowance stay there until they are cleared or the form is disposed.
    ''' </summary>
    Dim sqlCmd_TransAllowance As New MySqlCommand
    Dim ds_TransAllowance As New DataSet
    Dim da_TransAllowance As New MySqlDataAdapter
    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form. Integer fields start at 0
    ''' until assigned.
    ''' </summary>
    Dim RecordOwner_UserId As Integer
    Dim transallowancetype_vouchertypeId As Integer
    ''' <summary>
    ''' These voucher type ids, visibility flags and captions are Public, so callers can set them
    ''' before the form loads. Unset Integer fields read as 0 and unset String fields as Nothing.
    ''' </summary>
    Public cust_vouchertypeid As Integer
    Public item_vouchertypeid As Integer
    Public CategoryVoucherType_Id As Integer
    Public Unit_Visible As Integer
    Public Currency_Visible As Integer
    Public HeadofArticle_Caption As String
    Public Item_VoucherTypeName As String
    Public PrintType_Id As Integer
    Dim Multidimensional_Address As Integer
    Dim CustTypeVouchertype_Id As Integer
    ''' <summary>
    ''' The array has no size until it is assigned or ReDim'd. Reading Length or an element before
    ''' then fails because the variable is Nothing.
    ''' </summary>
    Dim SelectedItems() As String
    Dim DateCase As Integer
    ''' <summary>
    ''' Unlike the command, dataset and adapter above, these six fields have no New. They hold
    ''' Nothing until code assigns them, and using one before that throws a NullReferenceException.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    Dim sql_Coa1 As MySqlCommand
    Dim Ds_Coa1 As DataSet
    Dim Da_Coa1 As MySqlDataAdapter
    ''' <summary>
    ''' These are Public so another form can pass back a newly created customer or item. They start
    ''' at 0 and an empty name until something sets them.
    ''' </summary>
    Public NewAddedCust_Id As Long = 0
    Public NewAddedCust_name As String = ""
    Public NewAddedItem_Id As Long = 0
    Public NewAddedItem_name As String = ""

    ''' <summary>
    ''' The controls declared above stay Nothing until InitializeComponent runs. Any code in New
    ''' that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

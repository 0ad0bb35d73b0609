' Declares the controls and class-level variables of a Windows Forms form; it holds no logic of
' its own. Because the class is Partial, any other Partial declaration of Frm_Items2 compiles into
' the same type and can read and assign every field here. Each control field is Friend WithEvents,
' so any method in the class with a Handles clause naming the field is wired to that control's
' events, and assigning a new control to the field moves the wiring with it. The plain variables
' at the end mix MySql data-access objects, ids, captions and Integer flags; the Public ones can
' be assigned from outside the class through a form instance, while Dim fields stay private.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports System.Resources
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A TreeView holds its own hierarchy of TreeNode objects, so whatever fills it owns clearing
    ''' it before it is filled again.
    ''' </summary>
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Lbl_IsPostable As System.Windows.Forms.Label
    Friend WithEvents Lbl_HeadOfAccount As System.Windows.Forms.Label
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents printPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Eight TabPage fields are declared in this class (main entry, opening balance, description,
    ''' status, list, options, recipes and process mapping); each becomes visible only once it has
    ''' been added to a TabControl.
    ''' </summary>
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Tlp_4, Tlp3, Tlp2 and Tlp1 are TableLayoutPanels, so the controls inside them are placed by
    ''' row and column cells rather than by fixed coordinates.
    ''' </summary>
    Friend WithEvents Tlp_4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_ReOrderQtyUnitC As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_ReOrderQtyC As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ReOrderQtyC As System.Windows.Forms.Label
    Friend WithEvents Tlp3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The three prices (cost box, discounted price and MRP) each come as one TextBox plus a unit
    ''' ComboBox and a currency ComboBox; TextBox.Text is a String, so any arithmetic on a price
    ''' first needs the text parsed into a number.
    ''' </summary>
    Friend WithEvents Cmb_CostBoxUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_DiscountedPriceUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_MRPUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_CostBox As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DiscountedPrice As System.Windows.Forms.TextBox
    Friend WithEvents Txt_MRP As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_CostBoxCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_DiscountedPriceCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_MRP As System.Windows.Forms.Label
    Friend WithEvents Lbl_DiscPrice As System.Windows.Forms.Label
    Friend WithEvents Lbl_CostBox As System.Windows.Forms.Label
    Friend WithEvents Cmb_MRPCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Weight As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Units As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Valuation As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Valuation As System.Windows.Forms.Label
    Friend WithEvents Lbl_Weight As System.Windows.Forms.Label
    Friend WithEvents Lbl_units As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_Group2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Group1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Group1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four slcMultiCombo fields here and further down have the same external control type,
    ''' which the standard Windows Forms namespaces do not supply.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_ItemBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ItemBarcode As System.Windows.Forms.Label
    Friend WithEvents lbl_category As System.Windows.Forms.Label
    Friend WithEvents Cmb_ItemsCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Brand As System.Windows.Forms.Label
    Friend WithEvents Cmb_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Origin As System.Windows.Forms.Label
    Friend WithEvents Cmb_Origin As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Group2 As System.Windows.Forms.Label
    Friend WithEvents Tab_OpeningBalance As System.Windows.Forms.TabPage
    Friend WithEvents Panel_OB As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ItemNameOpeningBalance As System.Windows.Forms.Label
    ''' <summary>
    ''' This grid comes with its own ToolStrip of add, delete and edit buttons; the recipe and
    ''' process-mapping grids below follow the same grid-plus-toolbar layout.
    ''' </summary>
    Friend WithEvents Grd_ItemsOpening As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_OpenBal As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddItemsOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteItemsOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditItemsOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Description As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_ItemNameDescription As System.Windows.Forms.Label
    Friend WithEvents Panel_Picture As System.Windows.Forms.Panel
    Friend WithEvents Cmd_SelectGraphicFile As System.Windows.Forms.Button
    Friend WithEvents Txt_GraphicFileName As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_ClearGraphicFile As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Rtb_Description As System.Windows.Forms.RichTextBox
    Friend WithEvents Tab_mainStatus As System.Windows.Forms.TabPage
    Friend WithEvents Panel_ItemLedger As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Status As System.Windows.Forms.SplitContainer
    Friend WithEvents Chk_Location As System.Windows.Forms.CheckBox
    Friend WithEvents Grd_ItemStockBalance As System.Windows.Forms.DataGridView
    Friend WithEvents Tlp_StatusQtyBalance As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ItemBalanceC As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its Txt prefix this field is a Label, so the user can read the balance it shows but
    ''' cannot type into it.
    ''' </summary>
    Friend WithEvents Txt_ItemBalanceC As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowItemHistory As System.Windows.Forms.Button
    Friend WithEvents Cmb_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Grd_ItemStockLedger As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_ItemNameStatus As System.Windows.Forms.Label
    Friend WithEvents Lbl_ItemHistory As System.Windows.Forms.Label
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_ActionDoCostingSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionPrintSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Txt_StandingCount and Txt_StandingAt are ToolStripLabels, so like Txt_ItemBalanceC they only
    ''' display text on the list toolbar and accept no typing.
    ''' </summary>
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tlp_Result As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_OriginFind As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Group1Find As System.Windows.Forms.ComboBox
    Friend WithEvents Tab_Options As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_GainLedgerAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LedgerAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraCapitalAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_NameUrdu As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NameUrdu As System.Windows.Forms.Label
    Friend WithEvents Txt_Packing As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Packing As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CoaFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmb_ActiveFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tab_Receipes As System.Windows.Forms.TabPage
    Friend WithEvents Tb_ReceipeM As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddReceipeM As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteReceipeM As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditReceipeM As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Grd_ReceipesD and Grd_ReceipesM each get their own ToolStrip (Tb_ReceipeD and Tb_ReceipeM),
    ''' each with add, delete and edit buttons, so the two grids are edited separately.
    ''' </summary>
    Friend WithEvents Grd_ReceipesD As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_ItemNameReceipes As System.Windows.Forms.Label
    Friend WithEvents Grd_ReceipesM As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_ReceipeD As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionChangeHead As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_ProcessMapping As System.Windows.Forms.TabPage
    Friend WithEvents Tb_ProcessMapping As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddProcessMapping As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteProcessMapping As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditProcessMapping As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_ItemNameProcessMapping As System.Windows.Forms.Label
    Friend WithEvents Grd_ProcessMapping As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: 0 for Integer and Long,
    ''' False for Boolean and Nothing for String and object references.
    ''' </summary>
    Dim RowPosition As Integer
    ''' <summary>
    ''' AddorEdit is Public and a String, so outside code can set it; until it is assigned it is
    ''' Nothing, not an empty string.
    ''' </summary>
    Public AddorEdit As String
    Dim loading As Boolean
    Dim RefreshAction As Integer
    ''' <summary>
    ''' sql_Coa, Ds_Coa and Da_Coa form the usual MySql trio in which a MySqlDataAdapter runs a
    ''' MySqlCommand and fills a DataSet; all three stay Nothing until they are created, so using
    ''' one before that throws a NullReferenceException.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    ''' <summary>
    ''' A second, separate command/DataSet/adapter trio, so two result sets can be held at once
    ''' without one refilling the other.
    ''' </summary>
    Dim sql_Coa1 As MySqlCommand
    Dim Ds_Coa1 As DataSet
    Dim Da_Coa1 As MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    Dim myImageList As ImageList
    ''' <summary>
    ''' In Visual Basic the As clause covers every name in the list, so ItemHistory_Visible and
    ''' ItemBalance_Visible are both Integer.
    ''' </summary>
    Dim ItemHistory_Visible, ItemBalance_Visible As Integer
    Dim Scheme_Visible As Integer
    Dim OB_visible As Integer
    Dim Valuation_visible As Integer
    ''' <summary>
    ''' All three voucher type ids on this line are Public Integers because the single As applies to
    ''' each name.
    ''' </summary>
    Public Vouchertype_id, CategoryVoucherType_Id, ValuationVoucherType_Id As Integer
    ''' <summary>
    ''' LedgerAcc_CoaId is a Long (64-bit), while most other ids in this class are 32-bit Integers,
    ''' so copying it into an Integer can overflow for values above 2,147,483,647.
    ''' </summary>
    Public LedgerAcc_CoaId As Long
    Public Picture_Enabled As Integer
    Public Description_Enabled As Integer
    Public Category_Caption As String
    Public DiscPrice_Caption As String
    Public RetailPrice_Caption As String
    Public BrandVoucherType_Id As Integer
    Public OriginVoucherType_Id As Integer
    Public CurrencyVoucherType_Id As Integer
    Public Brand_Caption As String
    Public Origin_Caption As String
    Public Serialized_Inventory As Integer
    Public SerialNumber_Caption As String
    Public Attrib1_Caption As String
    Public Attrib2_Caption As String
    Public Attrib3_Caption As String
    Public Attrib4_Caption As String
    ''' <summary>
    ''' Declared without an As clause, Attrib5_Caption has type Object rather than String like the
    ''' four captions before it, so it can hold any value and reads of it are late-bound.
    ''' </summary>
    Public Attrib5_Caption
    Public AutoRefreshAfterDataManipulation As Integer
    Public Weight_Visible As Integer
    Public Barcode_Caption As String
    Public Weight_Caption As String
    Public LocationVoucherType_Id As Integer
    Public Unit_Visible As Integer
    Public Currency_Visible As Integer
    ''' <summary>
    ''' Cost_Visible and Cost_Editable are both Integer, since the As on this line covers both
    ''' names.
    ''' </summary>
    Dim Cost_Visible, Cost_Editable As Integer
    Dim PrintType_Id As Integer
    Dim Retail_visible As Integer
    Dim Origin_Visible As Integer
    Dim Brand_Visible As Integer
    ''' <summary>
    ''' Group1_Visible is typed String, unlike Group2_Visible and the other _Visible fields, which
    ''' are Integer; it starts as Nothing, not 0.
    ''' </summary>
    Dim Group1_Visible As String
    Dim Group1VoucherType_Id As Integer
    Dim Group1_Caption As String
    Dim Group2_Visible As Integer
    Dim Group2VoucherType_Id As Integer
    Dim Group2_Caption As String
    Dim StartupTab_Name As String
    Dim ShowResult_Auto As Integer
    Dim DoCostingSelected_Visible As Integer
    Dim PrintSelected_Visible As Integer
    ''' <summary>
    ''' CategoryChanged and HeadChanged start as False and stay False until some code sets them.
    ''' </summary>
    Dim CategoryChanged As Boolean
    Dim HeadChanged As Boolean
    Dim Name2_Visible As Integer
    Dim Name2_Caption As String
    Dim Name3_Visible As Integer
    Dim Name3_Caption As String
    Dim MinSelling_Visible As Integer
    Dim ReorderQty_Visible As Integer
    Dim PackingCalledAs_Visible As Integer
    Dim ProcessMapping_visible As Integer
    Dim Receipe_Visible As Integer
    Dim Coa_VouchertypeId As Integer
    ''' <summary>
    ''' ContraCapitalCoa_Id is a Long like LedgerAcc_CoaId, while Coa_VouchertypeId above it is an
    ''' Integer.
    ''' </summary>
    Dim ContraCapitalCoa_Id As Long
    ''' <summary>
    ''' Urdu_Visible has no As clause, so its type is Object and it starts as Nothing, not 0 like
    ''' the Integer flags around it.
    ''' </summary>
    Dim Urdu_Visible
    Dim UrduLanguageIndex As Integer
    Dim Treeview_visible As Integer
    ''' <summary>
    ''' The last three fields are Public Integers, so code outside the class that holds the form
    ''' instance can read or set them; each starts at 0.
    ''' </summary>
    Public ProcessMapping_ItemVoucherTypeId As Integer
    Public FinancialEntries As Integer
    Public StockEntries As Integer

End Class

' Declarations for an item-maintenance form: the controls it shows, plus form-level fields holding
' its state and its configuration. The controls are Friend WithEvents fields, so procedures with
' Handles clauses can bind to their events, and other code in the same assembly can reach them
' directly. The fields below the controls share one form instance. Each one keeps its value across
' event-handler calls until it is reassigned. Public fields can be set from outside the form,
' while Dim fields are private to the class.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Imaging
Imports HtmlAgilityPack

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is WithEvents, so assigning a new instance to one of them moves any
    ''' Handles-bound procedures from the old object to the new one; setting a field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Lbl_IsPostable As System.Windows.Forms.Label
    Friend WithEvents Lbl_HeadOfAccount As System.Windows.Forms.Label
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    ''' <summary>
    ''' A PrintPreviewDialog needs its Document property set to a PrintDocument before it can show
    ''' anything.
    ''' </summary>
    Friend WithEvents printPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Lbl_FormCaption and Cmd_ShowMenu are ordinary Label and Button instances; their role comes
    ''' only from the code that handles them.
    ''' </summary>
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    ''' <summary>
    ''' Tb_Main is a ToolStrip and tb_Close is one of its buttons; ToolStripButton clicks raise
    ''' Click on the button, not on the strip.
    ''' </summary>
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Each TabPage declared from here down belongs to the Tab_Main TabControl only if it is added
    ''' to its TabPages collection; the field declaration alone does not place it.
    ''' </summary>
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Tlp2 and Tlp1 are TableLayoutPanels, so their child controls are positioned by row and
    ''' column cells rather than by absolute Location.
    ''' </summary>
    Friend WithEvents Tlp2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_Valuation As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Valuation As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_Group2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Group1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Group1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Coa As System.Windows.Forms.Label
    ''' <summary>
    ''' SlcMultiCombo_Coa is of the external type slcMultiCombo.slcMultiCombo; its members and
    ''' events come from that library, not from WinForms.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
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
    ''' The opening-balance grid sits with its own ToolStrip of add, delete and edit buttons,
    ''' declared just below.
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
    ''' <summary>
    ''' PictureBox1 sits alongside a TextBox for a file name and select and clear buttons; the image
    ''' it shows is whatever is assigned to its Image or ImageLocation.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Rtb_Description As System.Windows.Forms.RichTextBox
    Friend WithEvents Tab_SchTO As System.Windows.Forms.TabPage
    Friend WithEvents Panel_Scheme As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ItemNameScheme As System.Windows.Forms.Label
    Friend WithEvents Tb_Scheme As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddSchemeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteSchemeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditSchemeD As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Grd_Scheme pairs with the Tb_Scheme ToolStrip above, which follows the same add, delete and
    ''' edit layout as the opening-balance strip.
    ''' </summary>
    Friend WithEvents Grd_Scheme As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_mainStatus As System.Windows.Forms.TabPage
    Friend WithEvents Panel_ItemLedger As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Status As System.Windows.Forms.SplitContainer
    Friend WithEvents Chk_Location As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Grd_ItemStockBalance and Grd_ItemStockLedger are separate DataGridViews, each with its own
    ''' DataSource and rows, inside SplitContainer_Status.
    ''' </summary>
    Friend WithEvents Grd_ItemStockBalance As System.Windows.Forms.DataGridView
    Friend WithEvents Tlp_StatusQtyBalance As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ItemBalanceC As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named with a Txt prefix, Txt_ItemBalanceC is a Label, so its Text is display-only
    ''' and cannot be typed into by the user.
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
    Friend WithEvents Tb_ActionUpdateRate As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These ToolStripLabels, including those named Txt_, are read-only labels on tb_ResultActions;
    ''' any count or position they show must be written to their Text by code.
    ''' </summary>
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Tlp_Result lays out the find criteria: most filters pair a CheckBox with a ComboBox, TextBox
    ''' or multi-combo input.
    ''' </summary>
    Friend WithEvents Tlp_Result As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_OriginFind As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Group1Find As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Group2Find As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Group2Find As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Group1Find As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_OriginFind As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Group2Find As System.Windows.Forms.Label
    Friend WithEvents Lbl_Group1Find As System.Windows.Forms.Label
    Friend WithEvents Lbl_VoucherIdFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' Cmd_ShowResults is a plain Button; the filtering it triggers depends on whichever handler is
    ''' attached to its Click.
    ''' </summary>
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Cmb_BrandFind As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_BrandFind As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Txt_VoucherIdFrom and Txt_VoucherIdTo are free-text TextBoxes, so any numeric range taken
    ''' from them has to be converted by code and may receive empty or non-numeric text.
    ''' </summary>
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_ItemsCategoryFind As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_ItemCategoryFind As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_VoucherIdTo As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ItemsCategoryFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_BrandFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_barcodeFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_ItemFind As System.Windows.Forms.Label
    Friend WithEvents Txt_barcodeFind As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ItemFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_OriginFind As System.Windows.Forms.Label
    ''' <summary>
    ''' Grd_Results is a separate DataGridView from Grd_Setup and the other grids; selection in one
    ''' does not affect the others.
    ''' </summary>
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' OpenFileDialog1 returns the chosen path through its FileName property only when ShowDialog
    ''' reports OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Txt_ItemId is a TextBox, so any identifier it carries is held as a String and needs
    ''' conversion before numeric use.
    ''' </summary>
    Friend WithEvents Txt_ItemId As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_IsPostable As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp0 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' SlcMultiCombo_HeadOfAccount uses the same external multi-combo type as the other
    ''' SlcMultiCombo_ fields.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_HeadOfAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Name3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Name3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Name2 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_IsPostableFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The recipe tab holds a pair of grids, Grd_ReceipesM and Grd_ReceipesD, each driven by its
    ''' own ToolStrip with add, delete and edit buttons.
    ''' </summary>
    Friend WithEvents Tab_Receipes As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_ItemNameReceipes As System.Windows.Forms.Label
    Friend WithEvents Grd_ReceipesM As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_ReceipeD As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditReceipeD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_ReceipesD As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_ReceipeM As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddReceipeM As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteReceipeM As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditReceipeM As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Options As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_GainLedgerAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LedgerAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmd_ScanCodesUnit4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Curr As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Txt_Curr2, Txt_Curr3 and Txt_Curr4 are Labels rather than TextBoxes, so they only display
    ''' values.
    ''' </summary>
    Friend WithEvents Txt_Curr2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Curr3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Curr4 As System.Windows.Forms.Label
    Friend WithEvents Grd_ItemScanCodes As System.Windows.Forms.DataGridView
    Friend WithEvents SlcMultiCombo_Brand As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_BrandCust As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Tb_Tvw holds select-all, select-none and change-price buttons separated by
    ''' ToolStripSeparator2.
    ''' </summary>
    Friend WithEvents Tb_Tvw As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_TvwSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_TvwSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_TvwChangePrice As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_BrandCustFind As System.Windows.Forms.Label
    Friend WithEvents Chk_BrandCustFind As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_BrandFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ItemsHeadOfAccountFind As System.Windows.Forms.Label
    Friend WithEvents Chk_ItemsHeadOfAccountFind As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_ItemsHeadOfAccountFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tb_ActionPrintSelected As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Panel_RateChange holds its own ToolStrip with OK and Cancel buttons and a TableLayoutPanel
    ''' for the input fields.
    ''' </summary>
    Friend WithEvents Panel_RateChange As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Tb_RateChange As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_RateChangeCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_RateChangeOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_RateChange As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_CurrFind As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Unit4CaptionFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_Unit3CaptionFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_Unit2CaptionFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_Unit1CaptionFind As System.Windows.Forms.Label
    ''' <summary>
    ''' The UoM, retail-price, discount-price and max-price TextBoxes come in numbered sets of up to
    ''' four, matching the four Lbl_Unit captions.
    ''' </summary>
    Friend WithEvents Txt_UoM1Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_UoM2Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_UoM3Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_UoM4Find As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Lbl_MRPFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_DiscPriceFind As System.Windows.Forms.Label
    Friend WithEvents Txt_RetailPrice3Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_RetailPrice2Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_RetailPrice1Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DiscPrice1Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DiscPrice2Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DiscPrice3Find As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DiscPrice4Find As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Weight, kg-ratio, usage, multiplier and discount inputs are TextBoxes, so every number
    ''' entered in them arrives as text.
    ''' </summary>
    Friend WithEvents Txt_WeightNet2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_WeightTare1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_WeightTare As System.Windows.Forms.Label
    Friend WithEvents Lbl_WeightNet As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Company As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Company As System.Windows.Forms.Label
    ''' <summary>
    ''' tb_UploadAll, Tb_DownloadAll and Tb_DownloadIncremental are ToolStripButtons; what each one
    ''' transfers depends on its Click handler.
    ''' </summary>
    Friend WithEvents tb_UploadAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DownloadAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_KgRatio As System.Windows.Forms.Label
    Friend WithEvents Txt_KgRatio1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_KgRatio2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_KgRatio3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_KgRatio4 As System.Windows.Forms.TextBox
    Friend WithEvents Tb_DownloadIncremental As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_WaftUsagePound As System.Windows.Forms.TextBox
    Friend WithEvents Txt_BeamUsagePound As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' Pic_Pics is a second PictureBox, separate from PictureBox1, with its own Image.
    ''' </summary>
    Friend WithEvents Pic_Pics As System.Windows.Forms.PictureBox
    Friend WithEvents Txt_Tax2Multiplier As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Tax2Multiplier As System.Windows.Forms.Label
    Friend WithEvents Txt_DiscOnRate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DiscOnRate As System.Windows.Forms.Label
    Friend WithEvents Lbl_MaxSelling As System.Windows.Forms.Label
    Friend WithEvents Txt_MaxPrice1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_MaxPrice2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_MaxPrice3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_MaxPrice4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two remarks TextBoxes pair with Lbl_Remarks1 and Lbl_Remarks2, declared just below.
    ''' </summary>
    Friend WithEvents Txt_Remarks2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Remarks1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Remarks1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Remarks2 As System.Windows.Forms.Label

    ''' <summary>
    ''' The fields from here down are form state rather than controls, and each starts at its type
    ''' default: Integer 0, Boolean False, String and Object Nothing.
    ''' </summary>
    Dim RowPosition As Integer
    ''' <summary>
    ''' AddorEdit is a Public String, so outside code may set it before or after the form is shown,
    ''' and it is Nothing until assigned.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' loading and the other Boolean fields start False, so any logic that checks them sees False
    ''' until code sets them.
    ''' </summary>
    Dim loading As Boolean
    Dim RefreshAction As Integer
    ''' <summary>
    ''' Ds_Coa and Ds_Coa1 are Nothing until a DataSet is assigned, so reading their Tables before
    ''' that throws NullReferenceException.
    ''' </summary>
    Dim Ds_Coa As DataSet
    Dim Ds_Coa1 As DataSet
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' myImageList is Nothing until created; a TreeView or other control can only draw its images
    ''' after it has been created and assigned.
    ''' </summary>
    Dim myImageList As ImageList
    ''' <summary>
    ''' The Public Integer flags from here down can be set by the code that creates the form; left
    ''' unset, each one reads 0.
    ''' </summary>
    Public ItemHistory_Visible As Integer
    Public ItemBalance_Visible As Integer
    Public Scheme_Visible As Integer
    Public OB_visible As Integer
    Public Valuation_visible As Integer
    Public Vouchertype_id As Integer
    Public CategoryVoucherType_Id As Integer
    Public ValuationVoucherType_Id As Integer
    ''' <summary>
    ''' LedgerAcc_CoaId has no As clause, so it is typed Object; values stored in it are late-bound
    ''' and are converted only when used.
    ''' </summary>
    Public LedgerAcc_CoaId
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
    Public BrandCustVoucherType_Id As Integer
    Public BrandCust_Caption As String
    Public BrandCust_Visible As Integer
    ''' <summary>
    ''' Serialized_Inventory is an Integer like the other flags, so any on or off meaning depends on
    ''' the numeric value that code compares it against.
    ''' </summary>
    Public Serialized_Inventory As Integer
    Public SerialNumber_Caption As String
    Public Attrib1_Caption As String
    Public Attrib2_Caption As String
    Public Attrib3_Caption As String
    Public Attrib4_Caption As String
    ''' <summary>
    ''' Attrib5_Caption has no As clause, unlike Attrib1_Caption through Attrib4_Caption, which are
    ''' Strings; it is an Object and starts as Nothing.
    ''' </summary>
    Public Attrib5_Caption
    ''' <summary>
    ''' AutoRefreshAfterDataManipulation is a Public Integer, 0 unless set from outside or inside
    ''' the form.
    ''' </summary>
    Public AutoRefreshAfterDataManipulation As Integer
    Public Weight_Visible As Integer
    Public Barcode_Caption As String
    Public Weight_Caption As String
    ''' <summary>
    ''' LocationVoucherType_Id and the other VoucherType_Id fields are plain Integers; 0 is their
    ''' value until they are assigned.
    ''' </summary>
    Public LocationVoucherType_Id As Integer
    Public Unit_Visible As Integer
    Public Currency_Visible As Integer
    ''' <summary>
    ''' From here the Dim fields are private to the class, so only code inside Frm_Items3 can set
    ''' them.
    ''' </summary>
    Dim Cost_Visible As Integer
    Dim Cost_Editable As Integer
    Dim PrintType_Id As Integer
    Dim Retail_visible As Integer
    Dim Origin_Visible As Integer
    Dim Brand_Visible As Integer
    ''' <summary>
    ''' Group1_Visible is declared as String, unlike Group2_Visible and the other Integer visibility
    ''' fields, so a numeric comparison against it relies on run-time String-to-number conversion,
    ''' and Nothing converts as 0.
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
    Dim RateChangeSelected_Visible As Integer
    Dim Group1ChangeSelected_Visible As Integer
    Dim Name2ChangeSelected_Visible As Integer
    ''' <summary>
    ''' CategoryChanged and HeadChanged are Booleans that stay set until code resets them, because
    ''' form-level fields are not cleared between events.
    ''' </summary>
    Dim CategoryChanged As Boolean
    Dim HeadChanged As Boolean
    Dim Name2_Visible As Integer
    Dim Name2_Caption As String
    Dim Name3_Visible As Integer
    Dim Name3_Caption As String
    Dim MinSelling_Visible As Integer
    Dim ReorderQty_Visible As Integer
    Dim MaxSelling_Visible As Integer
    Dim Receipe_Visible As Integer
    Dim Receipe2_Visible As Integer
    Dim Receipe2_Caption As String
    Dim Receipe_Caption As String
    Dim Coa_VouchertypeId As Integer
    ''' <summary>
    ''' ContraCapitalCoa_Id, Urdu_Visible and ChangePrice_visible have no As clause, so each one is
    ''' an Object whose comparisons are resolved at run time.
    ''' </summary>
    Dim ContraCapitalCoa_Id
    Dim Urdu_Visible
    ''' <summary>
    ''' UrduLanguageIndex is an Integer, so it holds 0 until assigned, which is also the first valid
    ''' index of any zero-based collection.
    ''' </summary>
    Dim UrduLanguageIndex As Integer
    Dim Treeview_visible As Integer
    Dim TvwItems_selectable As Integer
    ''' <summary>
    ''' ChangePrice_visible is an untyped Object, unlike the neighbouring Integer visibility flags.
    ''' </summary>
    Dim ChangePrice_visible
    Dim UnitInGroup_Visible As Integer
    Dim UnitInArticle_Visible As Integer
    Dim IsPostable_Visible As Integer
    Dim Category_Visible As Integer
    Dim HeadofArticle_visible As Integer
    Dim HeadofArticle_Caption As String
    Dim PicFileName_Visible As Integer
    Dim TouchAvailable_Visible As Integer
    Dim ChangeHeadSelected_Visible As Integer
    Dim ChangeMultiplierSelected_Visible As Integer
    Dim DeleteSelected_Visible As Integer
    Dim ProfitPercent_visible As Integer
    Dim RateChangeSelectedByPercent_Visible As Integer
    Dim TaxSetup_Visible As Integer
    Dim DiscountPromotion_Visible As Integer
    Dim Packing_Visible As Integer
    Dim size_visible As Integer
    Dim size_vouchertypeid As Integer
    Dim color_visible As Integer
    Dim color_vouchertypeid As Integer
    ''' <summary>
    ''' FinancialEntries and StockEntries are Public Integers, so other forms can read or set them
    ''' on this instance.
    ''' </summary>
    Public FinancialEntries As Integer
    Public StockEntries As Integer
    Dim ItemBalanceCPL_Visible As Integer
    Dim MaintenanceParameters_Visible As Integer
    Dim NatureOfComplain_Visible As Integer
    Dim fileattachment_visible As Integer
    ''' <summary>
    ''' ftpServer_address is a String and stays Nothing until assigned.
    ''' </summary>
    Dim ftpServer_address As String
    Dim SpareParts_Visible As Integer
    Dim SparePart_VouchertypeId As Integer
    Dim ApplicableInArticle_Visible As Integer
    Dim ApplicableInArticle_VouchertypeId As Integer
    Dim MinorServiceTime_Visible As Integer
    Dim MajorServiceTime_Visible As Integer
    Dim ChangeTaxSelected_Visible As Integer
    Dim PercentRateChangeSelected_Visible As Integer
    Dim SetDiscRateAsMRP_Visible As Integer
    Dim Tax_Caption As String
    Dim DisplayNumberType_Id As Integer
    ''' <summary>
    ''' OpeningCost_Locked and OpeningValue_Locked are Public Integers; their effect depends on the
    ''' values that code compares them against.
    ''' </summary>
    Public OpeningCost_Locked As Integer
    Public OpeningValue_Locked As Integer
    Public TestParam_visible As Integer
    Public AgeUnit_VoucherTypeId As Integer
    Dim PctCode_Visible As Integer
    Dim LedgerAcc_Visible As Integer
    Dim WeightTareNet_Visible As Integer
    Dim Upload_Visible As Integer
    Dim Download_Visible As Integer
    ''' <summary>
    ''' UploadDownload_Server is a private String, and Nothing until assigned.
    ''' </summary>
    Dim UploadDownload_Server As String
    Dim KgRatio_Visible As Integer
    Dim AutoUploadWithSave_Enabled As Integer
    Dim beamWaftUsage_Visible As Integer
    Dim MinSelling_Caption As String
    Dim MaxSelling_Caption As String
    Dim Company_Visible As Integer
    Dim Inline_Editing As Integer
    ''' <summary>
    ''' barcode_prefix is a String, and Nothing until assigned; concatenating Nothing with the &amp;
    ''' operator gives the other operand unchanged, while a method call on it throws
    ''' NullReferenceException.
    ''' </summary>
    Dim barcode_prefix As String
    Dim DiscPerentOnDiscountedPrice_visible As Integer
    ''' <summary>
    ''' RateChange_Alert is an Integer flag, and 0 unless it is assigned.
    ''' </summary>
    Dim RateChange_Alert As Integer
    ''' <summary>
    ''' The two RemarksHeading visibility and caption pairs match the Lbl_Remarks1 and Lbl_Remarks2
    ''' labels and the Txt_Remarks1 and Txt_Remarks2 boxes.
    ''' </summary>
    Dim RemarksHeading1_Visible As Integer
    Dim RemarksHeading1_Caption As String
    Dim RemarksHeading2_Visible As Integer
    Dim RemarksHeading2_Caption As String
    ''' <summary>
    ''' Col and Row are private Integers, both 0 until assigned; because they are form-level fields,
    ''' a value stored by one event handler is still there for the next.
    ''' </summary>
    Dim Col As Integer
    Dim Row As Integer

End Class

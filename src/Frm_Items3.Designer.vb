Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        Me.Tvw_COA = New System.Windows.Forms.TreeView
        Me.Lbl_IsPostable = New System.Windows.Forms.Label
        Me.Lbl_HeadOfAccount = New System.Windows.Forms.Label
        Me.Cmd_Refresh = New System.Windows.Forms.Button
        Me.printPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Tb_Tvw = New System.Windows.Forms.ToolStrip
        Me.Tb_TvwSelectAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_TvwSelectNone = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tb_TvwChangePrice = New System.Windows.Forms.ToolStripButton
        Me.Tab_Main = New System.Windows.Forms.TabControl
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage
        Me.Panel_Pics = New System.Windows.Forms.Panel
        Me.Pic_Pics = New System.Windows.Forms.PictureBox
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton
        Me.Grd_Pics = New System.Windows.Forms.DataGridView
        Me.Lbl_Pics = New System.Windows.Forms.Label
        Me.Tlp_Units = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_MaxPrice4 = New System.Windows.Forms.TextBox
        Me.Txt_MaxPrice3 = New System.Windows.Forms.TextBox
        Me.Txt_MaxPrice2 = New System.Windows.Forms.TextBox
        Me.Txt_MaxPrice1 = New System.Windows.Forms.TextBox
        Me.Lbl_MaxSelling = New System.Windows.Forms.Label
        Me.Txt_KgRatio1 = New System.Windows.Forms.TextBox
        Me.Txt_KgRatio2 = New System.Windows.Forms.TextBox
        Me.Txt_KgRatio3 = New System.Windows.Forms.TextBox
        Me.Txt_KgRatio4 = New System.Windows.Forms.TextBox
        Me.Lbl_KgRatio = New System.Windows.Forms.Label
        Me.Txt_ReOrderQty4 = New System.Windows.Forms.TextBox
        Me.Txt_ReOrderQty3 = New System.Windows.Forms.TextBox
        Me.Txt_ReOrderQty2 = New System.Windows.Forms.TextBox
        Me.Txt_ReOrderQty1 = New System.Windows.Forms.TextBox
        Me.Lbl_ReOrderQty = New System.Windows.Forms.Label
        Me.Txt_Packing4 = New System.Windows.Forms.TextBox
        Me.Txt_Packing3 = New System.Windows.Forms.TextBox
        Me.Txt_Packing2 = New System.Windows.Forms.TextBox
        Me.Txt_Packing1 = New System.Windows.Forms.TextBox
        Me.Lbl_Packing = New System.Windows.Forms.Label
        Me.Txt_WeightGross4 = New System.Windows.Forms.TextBox
        Me.Txt_WeightGross3 = New System.Windows.Forms.TextBox
        Me.Txt_WeightGross2 = New System.Windows.Forms.TextBox
        Me.Txt_WeightGross1 = New System.Windows.Forms.TextBox
        Me.Txt_Profit4 = New System.Windows.Forms.TextBox
        Me.Txt_Profit3 = New System.Windows.Forms.TextBox
        Me.Txt_Profit2 = New System.Windows.Forms.TextBox
        Me.Txt_Profit1 = New System.Windows.Forms.TextBox
        Me.Lbl_Profit = New System.Windows.Forms.Label
        Me.Lbl_WeightGross = New System.Windows.Forms.Label
        Me.Cmd_ScanCodesUnit1 = New System.Windows.Forms.Button
        Me.Cmb_Curr = New System.Windows.Forms.ComboBox
        Me.Lbl_Unit4Caption = New System.Windows.Forms.Label
        Me.Lbl_Unit3Caption = New System.Windows.Forms.Label
        Me.Lbl_Unit2Caption = New System.Windows.Forms.Label
        Me.Lbl_Unit1Caption = New System.Windows.Forms.Label
        Me.Txt_UoM1 = New System.Windows.Forms.TextBox
        Me.Txt_UoM2 = New System.Windows.Forms.TextBox
        Me.Txt_UoM3 = New System.Windows.Forms.TextBox
        Me.Txt_UoM4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Lbl_MRP = New System.Windows.Forms.Label
        Me.Lbl_DiscPrice = New System.Windows.Forms.Label
        Me.Txt_Multiplier4 = New System.Windows.Forms.TextBox
        Me.Txt_Multiplier3 = New System.Windows.Forms.TextBox
        Me.Txt_Multiplier2 = New System.Windows.Forms.TextBox
        Me.Txt_Multiplier1 = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice3 = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice2 = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice1 = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice1 = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice2 = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice3 = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice4 = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice1 = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice2 = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice3 = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice4 = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice4 = New System.Windows.Forms.TextBox
        Me.Lbl_CostBox = New System.Windows.Forms.Label
        Me.Lbl_Unit1 = New System.Windows.Forms.Label
        Me.Lbl_Unit2 = New System.Windows.Forms.Label
        Me.Lbl_Unit3 = New System.Windows.Forms.Label
        Me.Lbl_Unit4 = New System.Windows.Forms.Label
        Me.Lbl_ScanCodes = New System.Windows.Forms.Label
        Me.Cmd_ScanCodesUnit2 = New System.Windows.Forms.Button
        Me.Cmd_ScanCodesUnit3 = New System.Windows.Forms.Button
        Me.Cmd_ScanCodesUnit4 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Lbl_Currency = New System.Windows.Forms.Label
        Me.Txt_Curr2 = New System.Windows.Forms.Label
        Me.Txt_Curr3 = New System.Windows.Forms.Label
        Me.Txt_Curr4 = New System.Windows.Forms.Label
        Me.Lbl_WeightNet = New System.Windows.Forms.Label
        Me.Txt_WeightNet1 = New System.Windows.Forms.TextBox
        Me.Txt_WeightNet2 = New System.Windows.Forms.TextBox
        Me.Txt_WeightNet3 = New System.Windows.Forms.TextBox
        Me.Txt_WeightNet4 = New System.Windows.Forms.TextBox
        Me.Lbl_WeightTare = New System.Windows.Forms.Label
        Me.Txt_WeightTare1 = New System.Windows.Forms.TextBox
        Me.Txt_WeightTare2 = New System.Windows.Forms.TextBox
        Me.Txt_WeightTare3 = New System.Windows.Forms.TextBox
        Me.Txt_WeightTare4 = New System.Windows.Forms.TextBox
        Me.Lbl_MinSelling = New System.Windows.Forms.Label
        Me.Txt_MinPrice1 = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice2 = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice3 = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice4 = New System.Windows.Forms.TextBox
        Me.Panel_Params = New System.Windows.Forms.Panel
        Me.Lbl_ItemNameTestParms = New System.Windows.Forms.Label
        Me.Tb_TestParams = New System.Windows.Forms.ToolStrip
        Me.Tb_AddItemsTestParamD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteItemsTestParamD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditItemsTestParamD = New System.Windows.Forms.ToolStripButton
        Me.Grd_TestParams = New System.Windows.Forms.DataGridView
        Me.Tlp_Sizes = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_SizeId25 = New System.Windows.Forms.Label
        Me.Lbl_SizeId24 = New System.Windows.Forms.Label
        Me.Lbl_SizeId23 = New System.Windows.Forms.Label
        Me.Lbl_SizeId22 = New System.Windows.Forms.Label
        Me.Lbl_SizeId21 = New System.Windows.Forms.Label
        Me.Lbl_SizeId20 = New System.Windows.Forms.Label
        Me.Lbl_SizeId19 = New System.Windows.Forms.Label
        Me.Lbl_SizeId18 = New System.Windows.Forms.Label
        Me.Lbl_SizeId17 = New System.Windows.Forms.Label
        Me.Lbl_SizeId16 = New System.Windows.Forms.Label
        Me.Lbl_SizeId15 = New System.Windows.Forms.Label
        Me.Lbl_SizeId14 = New System.Windows.Forms.Label
        Me.Lbl_SizeId13 = New System.Windows.Forms.Label
        Me.Lbl_SizeId12 = New System.Windows.Forms.Label
        Me.Lbl_SizeId11 = New System.Windows.Forms.Label
        Me.Txt_SizesProfitPercent25 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent24 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent23 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent22 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent21 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent20 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent19 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent18 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent17 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent16 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent15 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent14 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent13 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent12 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent11 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate25 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate24 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate22 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate21 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate20 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate19 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate18 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate17 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate16 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate15 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate14 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate13 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate12 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate11 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate25 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate24 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate23 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate22 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate21 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate20 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate19 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate18 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate17 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate16 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate15 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate14 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate13 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate12 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate11 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate25 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate24 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate23 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate22 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate21 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate20 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate19 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate18 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate17 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate16 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate15 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate14 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate13 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate12 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate11 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP25 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP24 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP22 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP23 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP21 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP20 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP19 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP18 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP17 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP16 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP15 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP14 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP13 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP12 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP11 = New System.Windows.Forms.TextBox
        Me.Lbl_Size25 = New System.Windows.Forms.Label
        Me.Lbl_Size24 = New System.Windows.Forms.Label
        Me.Lbl_Size23 = New System.Windows.Forms.Label
        Me.Lbl_Size22 = New System.Windows.Forms.Label
        Me.Lbl_Size21 = New System.Windows.Forms.Label
        Me.Lbl_Size20 = New System.Windows.Forms.Label
        Me.Lbl_Size19 = New System.Windows.Forms.Label
        Me.Lbl_Size18 = New System.Windows.Forms.Label
        Me.Lbl_Size17 = New System.Windows.Forms.Label
        Me.Lbl_Size16 = New System.Windows.Forms.Label
        Me.Lbl_Size15 = New System.Windows.Forms.Label
        Me.Lbl_Size14 = New System.Windows.Forms.Label
        Me.Lbl_Size13 = New System.Windows.Forms.Label
        Me.Lbl_Size12 = New System.Windows.Forms.Label
        Me.Lbl_Size11 = New System.Windows.Forms.Label
        Me.Lbl_SizeId6 = New System.Windows.Forms.Label
        Me.Lbl_SizeId7 = New System.Windows.Forms.Label
        Me.Lbl_SizeId8 = New System.Windows.Forms.Label
        Me.Lbl_SizeId9 = New System.Windows.Forms.Label
        Me.Lbl_SizeId10 = New System.Windows.Forms.Label
        Me.Lbl_SizeId5 = New System.Windows.Forms.Label
        Me.Txt_SizesProfitPercent10 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate10 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent9 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate9 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent8 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate8 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent7 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate7 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent6 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent5 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate10 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate9 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate8 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate7 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate6 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate5 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate6 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate5 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate10 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate9 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate8 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate7 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate6 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate5 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP10 = New System.Windows.Forms.TextBox
        Me.Lbl_Size10 = New System.Windows.Forms.Label
        Me.Txt_SizesMRP9 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP8 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP7 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP6 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP5 = New System.Windows.Forms.TextBox
        Me.Lbl_Size9 = New System.Windows.Forms.Label
        Me.Lbl_Size8 = New System.Windows.Forms.Label
        Me.Lbl_Size7 = New System.Windows.Forms.Label
        Me.Lbl_Size6 = New System.Windows.Forms.Label
        Me.Lbl_Size5 = New System.Windows.Forms.Label
        Me.Txt_SizesProfitPercent4 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent3 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent2 = New System.Windows.Forms.TextBox
        Me.Txt_SizesProfitPercent1 = New System.Windows.Forms.TextBox
        Me.Lbl_SizesProfitPercent = New System.Windows.Forms.Label
        Me.Lbl_Size4 = New System.Windows.Forms.Label
        Me.Lbl_Size3 = New System.Windows.Forms.Label
        Me.Lbl_Size2 = New System.Windows.Forms.Label
        Me.Lbl_Size1 = New System.Windows.Forms.Label
        Me.Lbl_SizesMRP = New System.Windows.Forms.Label
        Me.Lbl_SizesDiscRate = New System.Windows.Forms.Label
        Me.Txt_SizesMRP3 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP2 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP1 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate1 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate2 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate3 = New System.Windows.Forms.TextBox
        Me.Txt_SizesDiscRate4 = New System.Windows.Forms.TextBox
        Me.Lbl_SizesMinRate = New System.Windows.Forms.Label
        Me.Txt_SizesMinRate2 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate3 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate4 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate1 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate2 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate3 = New System.Windows.Forms.TextBox
        Me.Txt_SizesCostRate4 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMRP4 = New System.Windows.Forms.TextBox
        Me.Txt_SizesMinRate1 = New System.Windows.Forms.TextBox
        Me.Lbl_SizesCostRate = New System.Windows.Forms.Label
        Me.Lbl_SizeId1 = New System.Windows.Forms.Label
        Me.Lbl_SizeId2 = New System.Windows.Forms.Label
        Me.Lbl_SizeId3 = New System.Windows.Forms.Label
        Me.Lbl_SizeId4 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Txt_SizesCostRate23 = New System.Windows.Forms.TextBox
        Me.barcode = New System.Windows.Forms.GroupBox
        Me.Grd_ItemScanCodes = New System.Windows.Forms.DataGridView
        Me.Tlp0 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_Ref = New System.Windows.Forms.TextBox
        Me.Lbl_Ref = New System.Windows.Forms.Label
        Me.SlcMultiCombo_HeadOfAccount = New slcMultiCombo.slcMultiCombo
        Me.Cmb_IsPostable = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Txt_Name = New System.Windows.Forms.TextBox
        Me.lbl_category = New System.Windows.Forms.Label
        Me.Cmb_ItemsCategory = New System.Windows.Forms.ComboBox
        Me.Tlp2 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_DiscOnRate = New System.Windows.Forms.TextBox
        Me.Lbl_DiscOnRate = New System.Windows.Forms.Label
        Me.Txt_Tax2Multiplier = New System.Windows.Forms.TextBox
        Me.Lbl_Tax2Multiplier = New System.Windows.Forms.Label
        Me.Txt_WaftUsagePound = New System.Windows.Forms.TextBox
        Me.Txt_BeamUsagePound = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmb_Sizes = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_TaxMultiplier = New System.Windows.Forms.TextBox
        Me.Cmb_TaxMethod = New System.Windows.Forms.ComboBox
        Me.Lbl_TaxMultiplier = New System.Windows.Forms.Label
        Me.Lbl_TaxMethod = New System.Windows.Forms.Label
        Me.Cmb_Valuation = New System.Windows.Forms.ComboBox
        Me.lbl_Valuation = New System.Windows.Forms.Label
        Me.Cmb_Active = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Tvw_Colors = New System.Windows.Forms.TreeView
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_Remarks2 = New System.Windows.Forms.TextBox
        Me.Txt_Remarks1 = New System.Windows.Forms.TextBox
        Me.Lbl_Remarks1 = New System.Windows.Forms.Label
        Me.Lbl_Remarks2 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Company = New slcMultiCombo.slcMultiCombo
        Me.Lbl_Company = New System.Windows.Forms.Label
        Me.Txt_PCTcode = New System.Windows.Forms.TextBox
        Me.Lbl_PCTcode = New System.Windows.Forms.Label
        Me.Txt_MajorServiceTime = New System.Windows.Forms.TextBox
        Me.Lbl_MajorServiceTime = New System.Windows.Forms.Label
        Me.Txt_MinorServiceTime = New System.Windows.Forms.TextBox
        Me.Lbl_MinorServiceTime = New System.Windows.Forms.Label
        Me.Cmb_Touch = New System.Windows.Forms.ComboBox
        Me.Lbl_Touch = New System.Windows.Forms.Label
        Me.Panel_PicFileName = New System.Windows.Forms.Panel
        Me.Cmd_PicFileName = New System.Windows.Forms.Button
        Me.Txt_PicFileName = New System.Windows.Forms.TextBox
        Me.Lbl_PicFileName = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Brand = New slcMultiCombo.slcMultiCombo
        Me.Lbl_BrandCust = New System.Windows.Forms.Label
        Me.Txt_NameUrdu = New System.Windows.Forms.TextBox
        Me.Lbl_NameUrdu = New System.Windows.Forms.Label
        Me.Txt_Name3 = New System.Windows.Forms.TextBox
        Me.Txt_Name2 = New System.Windows.Forms.TextBox
        Me.Lbl_Name3 = New System.Windows.Forms.Label
        Me.Lbl_Name2 = New System.Windows.Forms.Label
        Me.Cmb_Group2 = New System.Windows.Forms.ComboBox
        Me.Cmb_Group1 = New System.Windows.Forms.ComboBox
        Me.Lbl_Group1 = New System.Windows.Forms.Label
        Me.Lbl_Coa = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo
        Me.Lbl_Brand = New System.Windows.Forms.Label
        Me.Cmb_Brand = New System.Windows.Forms.ComboBox
        Me.Lbl_Origin = New System.Windows.Forms.Label
        Me.Cmb_Origin = New System.Windows.Forms.ComboBox
        Me.Lbl_Group2 = New System.Windows.Forms.Label
        Me.Tab_Receipes = New System.Windows.Forms.TabPage
        Me.Txt_SumOfQty = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Tb_ReceipeM = New System.Windows.Forms.ToolStrip
        Me.Tb_AddReceipeM = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteReceipeM = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditReceipeM = New System.Windows.Forms.ToolStripButton
        Me.Grd_ReceipesD = New System.Windows.Forms.DataGridView
        Me.Lbl_ItemNameReceipes = New System.Windows.Forms.Label
        Me.Grd_ReceipesM = New System.Windows.Forms.DataGridView
        Me.Tb_ReceipeD = New System.Windows.Forms.ToolStrip
        Me.Tb_AddReceipeD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteReceipeD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditReceipeD = New System.Windows.Forms.ToolStripButton
        Me.Tab_Receipes2 = New System.Windows.Forms.TabPage
        Me.Tb_Receipe2M = New System.Windows.Forms.ToolStrip
        Me.Tb_AddReceipe2M = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteReceipe2M = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditReceipe2M = New System.Windows.Forms.ToolStripButton
        Me.Grd_Receipes2D = New System.Windows.Forms.DataGridView
        Me.Grd_Receipes2M = New System.Windows.Forms.DataGridView
        Me.Tb_Receipe2D = New System.Windows.Forms.ToolStrip
        Me.Tb_AddReceipe2D = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteReceipe2D = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditReceipe2D = New System.Windows.Forms.ToolStripButton
        Me.Lbl_ItemNameReceipes2 = New System.Windows.Forms.Label
        Me.Tab_OpeningBalance = New System.Windows.Forms.TabPage
        Me.Panel_OB = New System.Windows.Forms.Panel
        Me.Lbl_ItemNameOpeningBalance = New System.Windows.Forms.Label
        Me.Grd_ItemsOpening = New System.Windows.Forms.DataGridView
        Me.Tb_OpenBal = New System.Windows.Forms.ToolStrip
        Me.Tb_AddItemsOpeningD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteItemsOpeningD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditItemsOpeningD = New System.Windows.Forms.ToolStripButton
        Me.Tab_MaintenanceParameters = New System.Windows.Forms.TabPage
        Me.Panel_MaintenanceParameters = New System.Windows.Forms.Panel
        Me.Tb_MaintenanceParameters = New System.Windows.Forms.ToolStrip
        Me.Tb_AddMaintenanceParamD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteMaintenanceParamD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditMaintenanceParamD = New System.Windows.Forms.ToolStripButton
        Me.Lbl_ItemNameMaintenanceParameters = New System.Windows.Forms.Label
        Me.Grd_MaintenanceParameters = New System.Windows.Forms.DataGridView
        Me.Tab_NatureOfComplain = New System.Windows.Forms.TabPage
        Me.Panel_NatureOfComplain = New System.Windows.Forms.Panel
        Me.Tb_NatureOfComplain = New System.Windows.Forms.ToolStrip
        Me.Tb_AddNatureOfComplainD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteNatureOfComplainD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditNatureOfComplainD = New System.Windows.Forms.ToolStripButton
        Me.Lbl_ItemNameNatureOfComplain = New System.Windows.Forms.Label
        Me.Grd_NatureOfComplain = New System.Windows.Forms.DataGridView
        Me.Tab_SpareParts = New System.Windows.Forms.TabPage
        Me.Panel_SpareParts = New System.Windows.Forms.Panel
        Me.Tb_SpareParts = New System.Windows.Forms.ToolStrip
        Me.Tb_AddSpareParts = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteSpareParts = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditSpareParts = New System.Windows.Forms.ToolStripButton
        Me.Grd_SpareParts = New System.Windows.Forms.DataGridView
        Me.Lbl_ItemNameSpareParts = New System.Windows.Forms.Label
        Me.Tab_ApplicableInArticle = New System.Windows.Forms.TabPage
        Me.Panel_ApplicableInArticle = New System.Windows.Forms.Panel
        Me.Tb_ApplicableInArticle = New System.Windows.Forms.ToolStrip
        Me.Tb_AddApplicableInArticle = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteApplicableInArticle = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditApplicableInArticle = New System.Windows.Forms.ToolStripButton
        Me.Grd_ApplicableInArticle = New System.Windows.Forms.DataGridView
        Me.Lbl_ApplicableInArticle = New System.Windows.Forms.Label
        Me.Tab_Description = New System.Windows.Forms.TabPage
        Me.Lbl_ItemNameDescription = New System.Windows.Forms.Label
        Me.Panel_Picture = New System.Windows.Forms.Panel
        Me.Cmd_SelectGraphicFile = New System.Windows.Forms.Button
        Me.Txt_GraphicFileName = New System.Windows.Forms.TextBox
        Me.Cmd_ClearGraphicFile = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Rtb_Description = New System.Windows.Forms.RichTextBox
        Me.Tab_SchTO = New System.Windows.Forms.TabPage
        Me.Panel_Scheme = New System.Windows.Forms.Panel
        Me.Lbl_ItemNameScheme = New System.Windows.Forms.Label
        Me.Tb_Scheme = New System.Windows.Forms.ToolStrip
        Me.Tb_AddSchemeD = New System.Windows.Forms.ToolStripButton
        Me.Tb_DeleteSchemeD = New System.Windows.Forms.ToolStripButton
        Me.Tb_EditSchemeD = New System.Windows.Forms.ToolStripButton
        Me.Grd_Scheme = New System.Windows.Forms.DataGridView
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage
        Me.Panel_ItemLedger = New System.Windows.Forms.Panel
        Me.SplitContainer_Status = New System.Windows.Forms.SplitContainer
        Me.Txt_ItemsBalQtyCPL = New System.Windows.Forms.Label
        Me.Chk_Location = New System.Windows.Forms.CheckBox
        Me.Grd_ItemStockBalance = New System.Windows.Forms.DataGridView
        Me.Tlp_StatusQtyBalance = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_ItemBalanceC = New System.Windows.Forms.Label
        Me.Txt_ItemBalanceC = New System.Windows.Forms.Label
        Me.Cmd_ShowItemHistory = New System.Windows.Forms.Button
        Me.Cmb_Location = New System.Windows.Forms.ComboBox
        Me.Grd_ItemStockLedger = New System.Windows.Forms.DataGridView
        Me.Lbl_ItemNameStatus = New System.Windows.Forms.Label
        Me.Lbl_ItemHistory = New System.Windows.Forms.Label
        Me.Tab_mainList = New System.Windows.Forms.TabPage
        Me.Panel_Name2Change = New System.Windows.Forms.Panel
        Me.Txt_Name2Change = New System.Windows.Forms.TextBox
        Me.Lbl_Name2Change = New System.Windows.Forms.Label
        Me.Tb_Name2Change = New System.Windows.Forms.ToolStrip
        Me.Tb_Name2ChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_Name2ChangeOK = New System.Windows.Forms.ToolStripButton
        Me.Panel_Group1Change = New System.Windows.Forms.Panel
        Me.Cmb_Group1Change = New System.Windows.Forms.ComboBox
        Me.Lbl_Group1Change = New System.Windows.Forms.Label
        Me.Tb_Group1Change = New System.Windows.Forms.ToolStrip
        Me.Tb_Group1ChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_Group1ChangeOK = New System.Windows.Forms.ToolStripButton
        Me.Panel_RateChangeByPercent = New System.Windows.Forms.Panel
        Me.Txt_RateChangeByPercent = New System.Windows.Forms.TextBox
        Me.Cmb_RateChangeByPercent = New System.Windows.Forms.ComboBox
        Me.Lbl_RateChangeByPercent = New System.Windows.Forms.Label
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.Tb_RateChangeByPercentCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_RateChangeByPercentOK = New System.Windows.Forms.ToolStripButton
        Me.Panel_TaxChange = New System.Windows.Forms.Panel
        Me.Txt_TaxRateChange = New System.Windows.Forms.TextBox
        Me.Cmb_TaxMethodChange = New System.Windows.Forms.ComboBox
        Me.Lbl_TaxChange = New System.Windows.Forms.Label
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.Tb_TaxChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_TaxChangeOk = New System.Windows.Forms.ToolStripButton
        Me.Panel_MultiplierChange = New System.Windows.Forms.Panel
        Me.Txt_MultiplierChange = New System.Windows.Forms.TextBox
        Me.Cmb_MultiplierChange = New System.Windows.Forms.ComboBox
        Me.Lbl_MultiplierChange = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.Tb_MultiplierChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_MultiplierChangeOk = New System.Windows.Forms.ToolStripButton
        Me.Panel_HeadChange = New System.Windows.Forms.Panel
        Me.SlcMultiCombo_HeadofAccountChange = New slcMultiCombo.slcMultiCombo
        Me.Lbl_HeadChange = New System.Windows.Forms.Label
        Me.Tb_HeadChange = New System.Windows.Forms.ToolStrip
        Me.Tb_HeadChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_HeadChangeOK = New System.Windows.Forms.ToolStripButton
        Me.Panel_RateChange = New System.Windows.Forms.Panel
        Me.Tlp_RateChange = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_Packing4Find = New System.Windows.Forms.TextBox
        Me.Txt_Packing3Find = New System.Windows.Forms.TextBox
        Me.Txt_Packing2Find = New System.Windows.Forms.TextBox
        Me.Txt_Packing1Find = New System.Windows.Forms.TextBox
        Me.Lbl_PackingFind = New System.Windows.Forms.Label
        Me.Txt_Weight4Find = New System.Windows.Forms.TextBox
        Me.Txt_Weight3Find = New System.Windows.Forms.TextBox
        Me.Txt_Weight2Find = New System.Windows.Forms.TextBox
        Me.Txt_Weight1Find = New System.Windows.Forms.TextBox
        Me.Txt_Profit4Find = New System.Windows.Forms.TextBox
        Me.Txt_Profit3Find = New System.Windows.Forms.TextBox
        Me.Txt_Profit2Find = New System.Windows.Forms.TextBox
        Me.Txt_Profit1Find = New System.Windows.Forms.TextBox
        Me.Lbl_WeightFind = New System.Windows.Forms.Label
        Me.Lbl_ProfitFind = New System.Windows.Forms.Label
        Me.Cmb_CurrFind = New System.Windows.Forms.ComboBox
        Me.Lbl_Unit4CaptionFind = New System.Windows.Forms.Label
        Me.Lbl_Unit3CaptionFind = New System.Windows.Forms.Label
        Me.Lbl_Unit2CaptionFind = New System.Windows.Forms.Label
        Me.Lbl_Unit1CaptionFind = New System.Windows.Forms.Label
        Me.Txt_UoM1Find = New System.Windows.Forms.TextBox
        Me.Txt_UoM2Find = New System.Windows.Forms.TextBox
        Me.Txt_UoM3Find = New System.Windows.Forms.TextBox
        Me.Txt_UoM4Find = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Lbl_MRPFind = New System.Windows.Forms.Label
        Me.Lbl_DiscPriceFind = New System.Windows.Forms.Label
        Me.Txt_RetailPrice3Find = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice2Find = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice1Find = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice1Find = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice2Find = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice3Find = New System.Windows.Forms.TextBox
        Me.Txt_DiscPrice4Find = New System.Windows.Forms.TextBox
        Me.Lbl_MinSellingFind = New System.Windows.Forms.Label
        Me.Txt_MinPrice2Find = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice3Find = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice4Find = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice1Find = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice2Find = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice3Find = New System.Windows.Forms.TextBox
        Me.Txt_CostPrice4Find = New System.Windows.Forms.TextBox
        Me.Txt_RetailPrice4Find = New System.Windows.Forms.TextBox
        Me.Txt_MinPrice1Find = New System.Windows.Forms.TextBox
        Me.Lbl_CostBoxFind = New System.Windows.Forms.Label
        Me.Lbl_Unit1Find = New System.Windows.Forms.Label
        Me.Lbl_Unit2Find = New System.Windows.Forms.Label
        Me.Lbl_Unit3Find = New System.Windows.Forms.Label
        Me.Lbl_Unit4Find = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Lbl_CurrencyFind = New System.Windows.Forms.Label
        Me.Txt_Curr2Find = New System.Windows.Forms.Label
        Me.Txt_Curr3Find = New System.Windows.Forms.Label
        Me.Txt_Curr4Find = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Tb_RateChange = New System.Windows.Forms.ToolStrip
        Me.Tb_RateChangeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_RateChangeOK = New System.Windows.Forms.ToolStripButton
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Tb_ActionChangeHead = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSetDiscRateAsMrpRate = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionUpdateRateByPercent = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionUpdateRate = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionChangeTax = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionChangeMultiplier = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionDoCostingSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionUpdateGroup1 = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionUpdateName2 = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionPrintSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.Tlp_Result = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_RefFind = New System.Windows.Forms.TextBox
        Me.Lbl_RefFind = New System.Windows.Forms.Label
        Me.Cmd_PrintResult = New System.Windows.Forms.Button
        Me.SlcMultiCombo_ItemsHeadOfAccountFind = New slcMultiCombo.slcMultiCombo
        Me.Chk_ItemsHeadOfAccountFind = New System.Windows.Forms.CheckBox
        Me.Lbl_ItemsHeadOfAccountFind = New System.Windows.Forms.Label
        Me.SlcMultiCombo_BrandFind = New slcMultiCombo.slcMultiCombo
        Me.Chk_BrandCustFind = New System.Windows.Forms.CheckBox
        Me.Lbl_BrandCustFind = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Cmb_IsPostableFind = New System.Windows.Forms.ComboBox
        Me.Cmb_OriginFind = New System.Windows.Forms.ComboBox
        Me.Cmb_Group1Find = New System.Windows.Forms.ComboBox
        Me.Cmb_Group2Find = New System.Windows.Forms.ComboBox
        Me.Chk_Group2Find = New System.Windows.Forms.CheckBox
        Me.Chk_Group1Find = New System.Windows.Forms.CheckBox
        Me.Chk_OriginFind = New System.Windows.Forms.CheckBox
        Me.Lbl_Group2Find = New System.Windows.Forms.Label
        Me.Lbl_Group1Find = New System.Windows.Forms.Label
        Me.Lbl_VoucherIdFrom = New System.Windows.Forms.Label
        Me.Cmd_ShowResults = New System.Windows.Forms.Button
        Me.Cmb_BrandFind = New System.Windows.Forms.ComboBox
        Me.Chk_BrandFind = New System.Windows.Forms.CheckBox
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox
        Me.Cmb_ItemsCategoryFind = New System.Windows.Forms.ComboBox
        Me.Chk_ItemCategoryFind = New System.Windows.Forms.CheckBox
        Me.Lbl_VoucherIdTo = New System.Windows.Forms.Label
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox
        Me.Lbl_ItemsCategoryFind = New System.Windows.Forms.Label
        Me.Lbl_BrandFind = New System.Windows.Forms.Label
        Me.Lbl_ItemFind = New System.Windows.Forms.Label
        Me.Txt_ItemFind = New System.Windows.Forms.TextBox
        Me.Lbl_OriginFind = New System.Windows.Forms.Label
        Me.Lbl_barcodeFind = New System.Windows.Forms.Label
        Me.Txt_barcodeFind = New System.Windows.Forms.TextBox
        Me.Lbl_UnitLevel = New System.Windows.Forms.Label
        Me.Cmb_UnitLevel = New System.Windows.Forms.ComboBox
        Me.Grd_Results = New System.Windows.Forms.DataGridView
        Me.Tab_Setup = New System.Windows.Forms.TabPage
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.Tab_Options = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_ContraCapitalAccount = New slcMultiCombo.slcMultiCombo
        Me.Tlp_GainLedgerAccount = New System.Windows.Forms.TableLayoutPanel
        Me.Label29 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_LedgerAccount = New slcMultiCombo.slcMultiCombo
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton
        Me.Tb_Find = New System.Windows.Forms.ToolStripButton
        Me.tb_UploadAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_DownloadAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_DownloadIncremental = New System.Windows.Forms.ToolStripButton
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Txt_ItemId = New System.Windows.Forms.TextBox
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label7 = New System.Windows.Forms.Label
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.Tb_Main.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Tb_Tvw.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Panel_Pics.SuspendLayout()
        CType(Me.Pic_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Units.SuspendLayout()
        Me.Panel_Params.SuspendLayout()
        Me.Tb_TestParams.SuspendLayout()
        CType(Me.Grd_TestParams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Sizes.SuspendLayout()
        CType(Me.Grd_ItemScanCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp0.SuspendLayout()
        Me.Tlp2.SuspendLayout()
        Me.Tlp1.SuspendLayout()
        Me.Panel_PicFileName.SuspendLayout()
        Me.Tab_Receipes.SuspendLayout()
        Me.Tb_ReceipeM.SuspendLayout()
        CType(Me.Grd_ReceipesD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_ReceipesM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_ReceipeD.SuspendLayout()
        Me.Tab_Receipes2.SuspendLayout()
        Me.Tb_Receipe2M.SuspendLayout()
        CType(Me.Grd_Receipes2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Receipes2M, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Receipe2D.SuspendLayout()
        Me.Tab_OpeningBalance.SuspendLayout()
        Me.Panel_OB.SuspendLayout()
        CType(Me.Grd_ItemsOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_OpenBal.SuspendLayout()
        Me.Tab_MaintenanceParameters.SuspendLayout()
        Me.Panel_MaintenanceParameters.SuspendLayout()
        Me.Tb_MaintenanceParameters.SuspendLayout()
        CType(Me.Grd_MaintenanceParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_NatureOfComplain.SuspendLayout()
        Me.Panel_NatureOfComplain.SuspendLayout()
        Me.Tb_NatureOfComplain.SuspendLayout()
        CType(Me.Grd_NatureOfComplain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_SpareParts.SuspendLayout()
        Me.Panel_SpareParts.SuspendLayout()
        Me.Tb_SpareParts.SuspendLayout()
        CType(Me.Grd_SpareParts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_ApplicableInArticle.SuspendLayout()
        Me.Panel_ApplicableInArticle.SuspendLayout()
        Me.Tb_ApplicableInArticle.SuspendLayout()
        CType(Me.Grd_ApplicableInArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Description.SuspendLayout()
        Me.Panel_Picture.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_SchTO.SuspendLayout()
        Me.Panel_Scheme.SuspendLayout()
        Me.Tb_Scheme.SuspendLayout()
        CType(Me.Grd_Scheme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Panel_ItemLedger.SuspendLayout()
        Me.SplitContainer_Status.Panel1.SuspendLayout()
        Me.SplitContainer_Status.Panel2.SuspendLayout()
        Me.SplitContainer_Status.SuspendLayout()
        CType(Me.Grd_ItemStockBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_StatusQtyBalance.SuspendLayout()
        CType(Me.Grd_ItemStockLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        Me.Panel_Name2Change.SuspendLayout()
        Me.Tb_Name2Change.SuspendLayout()
        Me.Panel_Group1Change.SuspendLayout()
        Me.Tb_Group1Change.SuspendLayout()
        Me.Panel_RateChangeByPercent.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.Panel_TaxChange.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel_MultiplierChange.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel_HeadChange.SuspendLayout()
        Me.Tb_HeadChange.SuspendLayout()
        Me.Panel_RateChange.SuspendLayout()
        Me.Tlp_RateChange.SuspendLayout()
        Me.Tb_RateChange.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tlp_Result.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Options.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_COA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_COA.Location = New System.Drawing.Point(0, 0)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(351, 679)
        Me.Tvw_COA.TabIndex = 6
        '
        'Lbl_IsPostable
        '
        Me.Lbl_IsPostable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_IsPostable.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_IsPostable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IsPostable.Location = New System.Drawing.Point(3, 83)
        Me.Lbl_IsPostable.Name = "Lbl_IsPostable"
        Me.Lbl_IsPostable.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_IsPostable.TabIndex = 58
        Me.Lbl_IsPostable.Text = "Class / Item"
        Me.Lbl_IsPostable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_HeadOfAccount
        '
        Me.Lbl_HeadOfAccount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_HeadOfAccount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HeadOfAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_HeadOfAccount.Location = New System.Drawing.Point(3, 109)
        Me.Lbl_HeadOfAccount.Name = "Lbl_HeadOfAccount"
        Me.Lbl_HeadOfAccount.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_HeadOfAccount.TabIndex = 53
        Me.Lbl_HeadOfAccount.Text = "Head of Account"
        Me.Lbl_HeadOfAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(269, 3)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(66, 31)
        Me.Cmd_Refresh.TabIndex = 117
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'printPreviewDialog1
        '
        Me.printPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreviewDialog1.Enabled = True
        Me.printPreviewDialog1.Icon = CType(resources.GetObject("printPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.printPreviewDialog1.Name = "printPreviewDialog1"
        Me.printPreviewDialog1.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(1321, 48)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(165, 23)
        Me.Cmb_FiscalYear.TabIndex = 118
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(1256, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 15)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Companies.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(1566, 48)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(242, 23)
        Me.Cmb_Companies.TabIndex = 119
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(1492, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Companies"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
    End Sub
End Class

Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form
#Region "Class Properties"

    Friend WithEvents Txt_TotalWht As System.Windows.Forms.Label

    Friend WithEvents Tlp_TotalDistDisc As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TotalDistDisc As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalDistDisc As System.Windows.Forms.Label
    Friend WithEvents Tlp_TotalSoleDisc As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TotalSoleDisc As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalSoleDisc As System.Windows.Forms.Label
    Friend WithEvents Lbl_Color As System.Windows.Forms.Label
    Friend WithEvents Lbl_Size As System.Windows.Forms.Label
    Friend WithEvents Cmb_Sizes As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Colors As System.Windows.Forms.ComboBox


    Friend WithEvents Tlp_Transporter As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents Txt_TransportCharges As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TransportationCharges As System.Windows.Forms.Label
    Friend WithEvents Lbl_TransportationAccount As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Transporter As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label42 As System.Windows.Forms.Label



    Friend WithEvents SlcMultiCombo_ContraTransportLedger As slcMultiCombo.slcMultiCombo

    Friend WithEvents Tb_AddD_SizeColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteD_SizeColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditD_SizeColor As System.Windows.Forms.ToolStripButton


    Friend WithEvents Tlp_CashCarryDiscount2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_CashCarryDiscount2 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_CashCarryDiscount2 As System.Windows.Forms.Label
    Friend WithEvents Tlp_SpecialDiscount2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_SpecialDiscount2 As System.Windows.Forms.Label
    Friend WithEvents Txt_SpecialDiscount2 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_DeliveryDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Table As System.Windows.Forms.Label
    Friend WithEvents Cmb_Table As System.Windows.Forms.ComboBox
    Friend WithEvents Grd_TableStatus As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer_Ledger As System.Windows.Forms.SplitContainer
    Friend WithEvents Tlp_GrandTotalForex As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_GrandTotalForex As System.Windows.Forms.Label
    Friend WithEvents Txt_GrandTotalForex As System.Windows.Forms.Label
    Friend WithEvents Tb_InsertFrom As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_CustJob As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_CustJobDetails As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CustJob As slcMultiCombo.slcMultiCombo

    Friend WithEvents Panel_Pics As System.Windows.Forms.Panel
    Friend WithEvents Tb_Pics As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_PicsAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PicsDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PicsDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Pics As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Pics As System.Windows.Forms.Label
    Friend WithEvents Panel_AssetTags As System.Windows.Forms.Panel
    Friend WithEvents Tb_AssetTags As System.Windows.Forms.ToolStrip
#End Region


End Class

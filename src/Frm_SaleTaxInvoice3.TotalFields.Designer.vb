Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_GrandTotal As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalTax As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalTradeOffer As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalDisc As System.Windows.Forms.Label
    Friend WithEvents Txt_SubTotalBeforeTax As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Txt_SubTotalBeforeDisc As System.Windows.Forms.Label
    Friend WithEvents Lbl_SubTotalBeforeDisc As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalWeight As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalWeight As System.Windows.Forms.Label
    Friend WithEvents Txt_FreightTotal As System.Windows.Forms.Label
    Friend WithEvents Lbl_FreightTotal As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalAfterFreight As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalAfterFreight As System.Windows.Forms.Label
    Friend WithEvents Grd_PartyLedger As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_PartyLedger As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Entry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Status As System.Windows.Forms.TabPage
    Friend WithEvents Tab_List As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHeadFind As System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_CustomerFind As slcMultiCombo.slcMultiCombo
End Class

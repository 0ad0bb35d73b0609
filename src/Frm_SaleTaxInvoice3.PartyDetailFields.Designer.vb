Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_Folio As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Folio As System.Windows.Forms.Label
    Friend WithEvents Lbl_AgainstVoucher0 As System.Windows.Forms.Label
    Friend WithEvents cmb_AgainstVoucher As System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_AgainstVoucher As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_AgainstVoucher1 As System.Windows.Forms.Label

    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_AmountAfterValueAddion As System.Windows.Forms.Label
    Friend WithEvents Lbl_ValueAddition As System.Windows.Forms.Label
    Friend WithEvents Txt_AmountAfterValueAddion As System.Windows.Forms.Label
    Friend WithEvents Txt_ValueAddition As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalAsPerMRP As System.Windows.Forms.Label
    Friend WithEvents Txt_Saving As System.Windows.Forms.Label
    Friend WithEvents Lbl_Saving As System.Windows.Forms.Label
    Friend WithEvents Txt_TotalAsPerMRP As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_ItemBarcode As System.Windows.Forms.Label
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CreditLimit As System.Windows.Forms.Label
    Friend WithEvents Lbl_CreditLimit As System.Windows.Forms.Label
    Friend WithEvents Tb_AddDeleteEditD As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_Delivery As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Validity As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Delivery As System.Windows.Forms.Label
    Friend WithEvents Lbl_Validity As System.Windows.Forms.Label
    Friend WithEvents Lbl_Address As System.Windows.Forms.Label
    Friend WithEvents Lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_PaidByChq As System.Windows.Forms.Label
End Class

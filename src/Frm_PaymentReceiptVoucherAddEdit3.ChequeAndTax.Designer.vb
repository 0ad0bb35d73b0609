Partial Class Frm_PaymentReceiptVoucherAddEdit3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_AgainstTransAcc As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_AgainstTransAcc As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_AmountAfterTaxAddition As System.Windows.Forms.Label
    Friend WithEvents Txt_TaxValueAdd As System.Windows.Forms.TextBox
    Friend WithEvents Txt_TaxPercentAdd As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TaxAdd As System.Windows.Forms.Label
    Friend WithEvents Lbl_AmountAfterTaxAddition As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchRef As System.Windows.Forms.Label
    Friend WithEvents Txt_SearchRef As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Narration_Urdu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BooksMemo As System.Windows.Forms.Label
    Friend WithEvents Txt_BooksMemo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CoaMemo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CoaMemo As System.Windows.Forms.Label
    Friend WithEvents Lbl_ChqBank As System.Windows.Forms.Label
    Friend WithEvents Lbl_ChqName As System.Windows.Forms.Label
    Friend WithEvents Lbl_ChqTID As System.Windows.Forms.Label
    Friend WithEvents Cmb_ChqBank As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_ChqTID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_ChqName As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_CurrentBalance As System.Windows.Forms.Label
    Friend WithEvents Txt_CurrentBalance As System.Windows.Forms.Label
    Friend WithEvents Txt_BalanceBook As System.Windows.Forms.Label
    Friend WithEvents Lbl_BalanceBook As System.Windows.Forms.Label
End Class

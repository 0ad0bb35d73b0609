Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraDiscountLedger As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraFreightLedger As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraGst01Ledger As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraGst02Ledger As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ContraWht01Ledger As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_Filter As TableLayoutPanel
    Friend WithEvents SlcMultiCombo_ItemFilterbyBarcode As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label41 As Label
    Friend WithEvents Tb_TxtItemsBarcodeFilter As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Cmd_ClearFilter As Button
    Friend WithEvents Flp_List As FlowLayoutPanel
    Friend WithEvents Tlp_LetterHeadFind As TableLayoutPanel
    Friend WithEvents Tlp_RefFind As TableLayoutPanel
    Friend WithEvents Tlp_CustomerFind As TableLayoutPanel
    Friend WithEvents Tlp_Barcode As TableLayoutPanel
    Friend WithEvents Tlp_ItemFind As TableLayoutPanel
    Friend WithEvents Tlp_RemarksFind As TableLayoutPanel
    Friend WithEvents Tlp_VoucherIdFromTo As TableLayoutPanel
    Friend WithEvents Tlp_DateFindFromTo As TableLayoutPanel
    Friend WithEvents Tlp_LocationFindTo As TableLayoutPanel
    Friend WithEvents Lbl_LocationFindTo As Label
    Friend WithEvents SlcMultiCombo_LocationFindTo As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_ShowResult As TableLayoutPanel
    Friend WithEvents Tlp_LocationFindFrom As TableLayoutPanel
    Friend WithEvents Lbl_LocationFindFrom As Label
    Friend WithEvents SlcMultiCombo_LocationFindFrom As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_ContraAcc As TableLayoutPanel
    Friend WithEvents Lbl_ContraAcc As Label
    Friend WithEvents SlcMultiCombo_ContraAcc As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_JobLedgerAccount As TableLayoutPanel
    Friend WithEvents Label27 As Label
    Friend WithEvents SlcMultiCombo_JobLedgerAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Bw_SmsDornemexCloud As System.ComponentModel.BackgroundWorker
End Class

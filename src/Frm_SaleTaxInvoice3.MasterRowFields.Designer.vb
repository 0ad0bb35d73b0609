Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_AmountAdjustedChq As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_BooksChq As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_AmountAdjustedCreditCard As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_PaidByCreditCard As System.Windows.Forms.Label
    Friend WithEvents Cmb_BooksCreditCard As System.Windows.Forms.ComboBox
    Friend WithEvents Dt_ChqDated As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_ChqDetail As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CreditCardApprovalNo As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_CreditCardType As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_CreditCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_LastBillDetail As System.Windows.Forms.Label
    Friend WithEvents Lbl_LastBillDetail As System.Windows.Forms.Label
    Friend WithEvents Cmd_MoveFlpMaster As System.Windows.Forms.Button
    Friend WithEvents Cmd_MovePanelDetail As System.Windows.Forms.Button
    Friend WithEvents Cmd_ResizeDetailPanel As System.Windows.Forms.Button
    Friend WithEvents Tlp_DisplayId As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Master As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_Folio As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_DatedSaletax As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Ref As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_RefDate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_LetterHead As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyCode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_LastBillDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyNameCustNameCellNumber As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_CreditLimit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Rep As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Middleman As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Vehicle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Freight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PaymentTerms As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Currency As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_AgainstVoucher0 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_AgainstVoucher1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Validity As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Delivery As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Remarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_ResizeFlpMaster As System.Windows.Forms.Button
    Friend WithEvents ULabelX1 As iGreen.Controls.uControls.uLabelX.uLabelX
End Class

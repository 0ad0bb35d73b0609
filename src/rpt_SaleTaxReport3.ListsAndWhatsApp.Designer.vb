Partial Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tlp_Brand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Brand As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Brand As slcMultiCombo.slcMultiCombo

    Friend WithEvents Cmd_ItemDayWise As System.Windows.Forms.Button
    Friend WithEvents Pic_Item As System.Windows.Forms.PictureBox

    Friend WithEvents Tlp_Item_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Item_n As System.Windows.Forms.Label
    Friend WithEvents Txt_Item_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Item_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_Item_n As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Customer As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_Party_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Party_n As System.Windows.Forms.Label
    Friend WithEvents Txt_Party_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Party_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_Party_n As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Pic_ItemType As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_ItemType_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ItemType_n As System.Windows.Forms.Label
    Friend WithEvents Txt_ItemType_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_ItemType_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_ItemType_n As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_ParentSaletaxMId As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ParentSaletaxMId_From As System.Windows.Forms.Label
    Friend WithEvents Txt_ParentSaletaxMId_From As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ParentSaletaxMId_To As System.Windows.Forms.Label
    Friend WithEvents Txt_ParentSaletaxMId_To As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_GeneralWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_BriefWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_DayWiseWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_ItemWiseDetailWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_ItemWiseBriefWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_ItemClassWiseBriefWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_ItemDayWiseWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_PartyWiseDetailWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_PartyWiseBriefWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_MonthlyRepWiseWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_AgainstVoucherDetailWA As System.Windows.Forms.Button
    Friend WithEvents Tlp_DeliveryRoutes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_DeliveryRoutes As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_DeliveryRoutes As slcMultiCombo.slcMultiCombo
End Class

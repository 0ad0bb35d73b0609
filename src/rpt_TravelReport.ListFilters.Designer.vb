Partial Class rpt_TravelReport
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
End Class

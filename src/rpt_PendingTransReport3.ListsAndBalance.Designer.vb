Partial Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Cmd_General_Bal As System.Windows.Forms.Button
    Friend WithEvents Cmd_Brief_Bal As System.Windows.Forms.Button
End Class

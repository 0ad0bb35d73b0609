Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Bw_SmsDornemexCloud_ToOwner As System.ComponentModel.BackgroundWorker
    Friend WithEvents Tlp_FindCustCellNumber As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_FindCustCellNumber As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FindCustCellNumber As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel10 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Lbl_ListTotal As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tab_TouchEntry As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Tb_Touch As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_RevertTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SaveTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_FindTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_PrintTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_CloseTouch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_SaleTax_Touch As System.Windows.Forms.DataGridView
    Friend WithEvents Tlp_DisplayId_Touch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_DisplayId_Touch As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DisplayId_Touch As System.Windows.Forms.Label
    Friend WithEvents Tlp_DatedSaletax_Touch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Dt_SaleTax_Touch As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DtSaleTax_Touch As System.Windows.Forms.Label
    Friend WithEvents Tlp_PartyName_Touch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PartyName_Touch As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TouchTotalB4Disc As System.Windows.Forms.Label
    Friend WithEvents Txt_TouchTotalB4Disc As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TouchSpecialDiscount As System.Windows.Forms.Label
    Friend WithEvents Txt_TouchSpecialDiscount As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TouchTotalAfterDisc As System.Windows.Forms.Label
    Friend WithEvents Txt_TouchTotalAfterDisc As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TouchAmountTendered As System.Windows.Forms.Label
    Friend WithEvents Txt_TouchAmountTendered As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TouchChangeReturn As System.Windows.Forms.Label
    Friend WithEvents Txt_TouchChangeReturn As System.Windows.Forms.Label
    Friend WithEvents Pic_TouchTop As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_TouchItems As System.Windows.Forms.TabControl
    Friend WithEvents ULabelX1_Touch As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents Tb_AddDeleteEditD_Touch As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_DeleteD_Touch As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_ItemEntry_Touch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tb_Touch_Txt_Item As System.Windows.Forms.Label
    Friend WithEvents Tb_Touch_Cmb_RateUnit As System.Windows.Forms.ComboBox

End Class

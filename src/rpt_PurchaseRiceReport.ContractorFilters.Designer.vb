Partial Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    Friend WithEvents SlcMultiCombo_Crop As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_Brand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Brand As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_BagType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_BagType As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_CommissionAgent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CommissionAgent As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_LabourContractor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LabourContractor As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_UnloadingContractor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_UnloadingContractor As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_OtherServicesCont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_OtherServicesCont As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_ProcessCont_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_ProcessCont_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_ProcessCont_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_ProcessCont_n As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_ProcessCont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ProcessCont As slcMultiCombo.slcMultiCombo
    Friend WithEvents Pic_ProcessCont As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_JobType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SlcMultiCombo_JobType As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Pic_JobType As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_JobType_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_JobType_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_JobType_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_JobType_n As System.Windows.Forms.PictureBox
End Class

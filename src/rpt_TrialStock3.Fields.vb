''' <summary>
''' The control fields of rpt_TrialStock3: its designer piece creates these controls but declares
''' none of them.
''' </summary>
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control field may be declared in only one part of the partial class.
    ''' Cmb_ShowZeroBalanced, Txt_Serial and the location and tab controls are already declared in
    ''' the crosstab part, so repeating them here would not compile.
    ''' </summary>
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    ''' <summary>
    ''' The buttons again run from level 0 to level 7, in a plain set and a 6Col set. Only level 1
    ''' also has the WA pair declared at the end.
    ''' </summary>
    Friend WithEvents Cmd_Level1Report As System.Windows.Forms.Button
    Friend WithEvents Lbl_ShowZeroBalanced As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Level2Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level3Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level4Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level4Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level3Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level2Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level1Report6Col As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Level0Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level0Report6Col As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_ShowValues As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' The crosstab part keys on two location panels. Process_StockTrial3_V3_1 sends location id 0
    ''' when Tlp_Location is hidden, and it deletes rows outside the checked locations only while
    ''' Tlp_Location_n is visible and at least one location is checked.
    ''' </summary>
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Pic_Location As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Location_n As System.Windows.Forms.Label
    Friend WithEvents Pic_Location_n As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Process_StockTrial3_V3_1 reads the from-date only when Columns is 6, both for the v_dtfrom
    ''' report parameter and for the procedure's v_dt_from. The to-date is always sent.
    ''' </summary>
    Friend WithEvents Tlp_DtFrom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_DtTo As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Text typed in Txt_Serial reaches the procedure only when Serialized_Inventory is nonzero;
    ''' otherwise an empty serial is sent.
    ''' </summary>
    Friend WithEvents Tlp_Serial As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Attrib1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Attrib2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Attrib3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Attrib4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Attrib5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_ShowZeroBalanced As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_ShowValues As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_ShowQty As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_ShowQty As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ShowQty As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tlp_2Col As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Level7Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level6Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level5Report As System.Windows.Forms.Button
    Friend WithEvents Tlp_4Col As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Level7Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level6Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level5Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level1ReportWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level1Report6ColWA As System.Windows.Forms.Button
End Class

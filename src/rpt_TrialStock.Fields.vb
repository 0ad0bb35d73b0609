''' <summary>
''' The control fields of rpt_TrialStock (an older copy of rpt_TrialStock3, which the menu opens):
''' its designer piece creates these controls but declares none of them, and nothing created them.
''' </summary>
Partial Public Class rpt_TrialStock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the form declares its own constructor, it must call InitializeComponent itself; that
    ''' call creates the controls and assigns them to the fields below, and until it runs every one
    ''' of them is Nothing. A partial class may hold only one parameterless Sub New across all its
    ''' parts.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly, and WithEvents lets
    ''' Handles clauses in the class bind to its events. Assigning another control to the field
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Dt_ExpiryFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    ''' <summary>
    ''' The report buttons form two sets of eight, a plain set and a 6Col set, each running from
    ''' level 0 to level 7, with their declarations spread through this list.
    ''' </summary>
    Friend WithEvents Cmd_Level1Report As System.Windows.Forms.Button
    Friend WithEvents Cmb_ShowZeroBalanced As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ShowZeroBalanced As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Dt_ExpiryTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Txt_Serial As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Level2Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level3Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level4Report As System.Windows.Forms.Button
    Friend WithEvents Cmb_Attrib2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib3 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib4 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib5 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_Level4Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level3Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level2Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level1Report6Col As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_Level0Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level0Report6Col As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so the mixed casing of tb_Close and
    ''' tb_ResultActions carries no meaning, and no other member may reuse these names in a
    ''' different case.
    ''' </summary>
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_ShowValues As System.Windows.Forms.Label
    Friend WithEvents Cmb_ShowValues As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cmb_ShowQty As System.Windows.Forms.ComboBox
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripLabel items show text but take no input, so the total and selected counts can only
    ''' be set from code.
    ''' </summary>
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Level7Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level6Report6Col As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level5Report6Col As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Level7Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level6Report As System.Windows.Forms.Button
    Friend WithEvents Cmd_Level5Report As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Chk_Location As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_Location As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Panel_Setup and Grd_Setup share names with the controls that rpt_TrialReverseStock's
    ''' Setup_VoucherType fills, but fields belong to their own class, so that method never touches
    ''' this form's grid.
    ''' </summary>
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
End Class

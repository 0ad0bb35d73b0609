' Fields of the controls the layout creates (InitializeComponent in Frm_StockTransferRice.designer.vb),
' the components container, and the constructor that runs the layout.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_StockTransferRice
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Crop As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LocationTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_Main As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Article As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Cmb_LocationFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_Pics As System.Windows.Forms.Panel
    Friend WithEvents Tb_Pics As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_PicsAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PicsDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PicsDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Pics As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Pics As System.Windows.Forms.Label
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents Cmb_LocationToFind As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_LocationFromFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_IdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_IdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmb_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class

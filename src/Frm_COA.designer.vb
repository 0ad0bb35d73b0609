<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_COA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_FilterTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Txt_Group As System.Windows.Forms.TextBox
    Friend WithEvents Txt_HeadofAccount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Ispostable As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CoaId As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_AccountPath As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Entry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Status As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Flp1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_CoaId As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Tlp_AccountPath As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_CoaName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Ispostable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_HeadofAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Group As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_LinkedAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_LinkedCoa As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel_OB As System.Windows.Forms.Panel
    Friend WithEvents Grd_CoaOpening As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_OpenBal As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyHistory As System.Windows.Forms.Label
    Friend WithEvents Grd_PartyHistory As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowPartyHistory As System.Windows.Forms.Button
    Friend WithEvents Tlp_CompareWithAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_CompareWithAccount As System.Windows.Forms.Label
    Friend WithEvents Txt_CompareWithAccount As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Active As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Active As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Tlp_CoaName_Urdu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_coaname_urdu As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName_Urdu As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Ref As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_CoaName_audit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_CoaName_audit As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName_audit As System.Windows.Forms.TextBox

End Class

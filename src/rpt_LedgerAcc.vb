' Declares the controls and private state of the rpt_LedgerAcc Windows Forms form, along with its
' constructor and disposal. The constructor calls InitializeComponent, and the control fields are
' declared WithEvents so that handler methods in the class can attach to them through Handles
' clauses. The other fields hold flags, ids, counters, two selection strings and a MySQL command,
' adapter and DataSet, which any code in the class can share. Dispose releases the components
' container and then passes control to the base Form.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_LedgerAcc
    Inherits System.Windows.Forms.Form

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents. Assigning a new instance to one of these fields moves
    ''' handlers bound with Handles from the old object to the new one, and setting a field to
    ''' Nothing leaves those handlers unbound.
    ''' </summary>
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Detailed As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmd_PrintPreview As System.Windows.Forms.Button
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents cmb_Detailed As System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmd_RefreshCoa As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Rb_AllAccounts As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_SingleAccount As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_MultipleAccounts As System.Windows.Forms.RadioButton
    Friend WithEvents Tlp_SearchbyCoaName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tvw_Tags As System.Windows.Forms.TreeView
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_SearchbyTagName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_TagName As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_RefreshTags As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchByTagName As System.Windows.Forms.Label
    Friend WithEvents tb_ActionTags As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll_Tag As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone_Tag As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionCOA As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll_Coa As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone_Coa As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chk_GroupByTag As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_SeperatePages As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_WA As System.Windows.Forms.Button

    Dim Account_Found As Boolean             '-Verify if Account is Found when Retrieved from Database
    ''' <summary>
    ''' These Integer, Long and Boolean fields are not initialized here, so they hold 0 or False
    ''' until assigned. A value of 0 therefore can't show by itself whether an id was ever set.
    ''' </summary>
    Dim RefreshAction As Integer
    Dim fill_treeview_id As Integer
    Dim baseTrans_VoucherType_Id As Integer
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    Dim PrintType3_Id As Integer
    ''' <summary>
    ''' The command, adapter and DataSet are MySql.Data types and start as Nothing. Code must assign
    ''' them before using their members, or a NullReferenceException follows.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    Dim tag_visible As Integer
    Dim Tag_VoucherTypeId As Integer
    Dim tag_defaultId As Long
    Dim AllSelected_Enabled As Integer
    Dim Detailed_Visible As Integer
    Dim ZeroValueTransInLedger_Visible As Integer
    Dim DevelopedBy_visible As Integer
    ''' <summary>
    ''' Unlike the other fields, these two strings start as empty strings rather than Nothing.
    ''' Appending to them or reading their length works before any other assignment.
    ''' </summary>
    Dim SelectedItems As String = ""
    Dim SelectedTags As String = ""

    ''' <summary>
    ''' The constructor only calls InitializeComponent, so it gives none of the non-control fields a
    ''' value beyond its declared default.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when releasing the components container
        ' throws, so the base Form still releases its own resources.
        Try
            ' When disposing is False, the call comes from finalization and the managed components
            ' container is left alone. The container is also skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form apply the same split between explicit
            ' disposal and finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

' Declares a Windows Forms window whose controls include date pickers, combo boxes, two tree
' views, a setup grid, toolstrips and several buttons, plus private state for ids, captions, a
' MySQL command, adapter and dataset, and two selection strings. The constructor builds the
' controls through InitializeComponent. Dispose releases the designer component container and then
' hands off to the base form. Every control field is declared WithEvents, so handlers can attach
' with Handles clauses, while the remaining fields keep values alive across those handlers for the
' form's lifetime.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees MyBase.Dispose still runs and releases the form's window
        ' resources, even if disposing the container throws.
        Try
            ' The container is touched only on an explicit Dispose call; when disposing is False
            ' the call comes from finalization, where other managed objects may already be gone.
            ' components stays Nothing when no container-tracked component was ever added, hence
            ' the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Control fields are Nothing until InitializeComponent assigns them. Because they are
    ''' WithEvents, Handles-clause handlers are detached from the old object and attached to the new
    ''' one whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Cmd_Show2Col As System.Windows.Forms.Button
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents cmb_Zerobalance As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Cmd_Show6Col As System.Windows.Forms.Button
    Friend WithEvents Cmb_IncludeBalances As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Cmd_2ColComparitive As System.Windows.Forms.Button
    Friend WithEvents Cmd_Show6Col_Monthly As System.Windows.Forms.Button
    Friend WithEvents Lbl_SearchByTagName As System.Windows.Forms.Label
    Friend WithEvents Tlp_SearchbyTagName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_TagName As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_RefreshTags As System.Windows.Forms.Button
    Friend WithEvents tvw_Tags As System.Windows.Forms.TreeView
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll_Tag As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone_Tag As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_SearchbyCoaName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionCOA As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll_Coa As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone_Coa As System.Windows.Forms.ToolStripButton
    Friend WithEvents Flp_TagsCOA As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel_Tags As System.Windows.Forms.Panel
    Friend WithEvents Panel_Coa As System.Windows.Forms.Panel
    Friend WithEvents Cmd_Show2ColWA As System.Windows.Forms.Button
    Friend WithEvents Cmd_Show6ColWA As System.Windows.Forms.Button

#Region "Class Variables"

    ''' <summary>
    ''' Integer fields start at 0, so any read before code assigns them sees 0.
    ''' </summary>
    Private AccTrial_Id As Integer
    Private RefreshAction As Integer

    ''' <summary>
    ''' Six parallel Id slots, each numbered to match a caption field below.
    ''' </summary>
    Private PrintType1_Id As Integer
    Private PrintType2_Id As Integer
    Private PrintType3_Id As Integer
    Private PrintType4_Id As Integer
    Private PrintType5_Id As Integer
    Private PrintType6_Id As Integer

    Private PrintType1_caption As String
    Private PrintType2_caption As String
    Private PrintType3_caption As String
    Private PrintType4_caption As String
    Private PrintType5_caption As String
    Private PrintType6_caption As String

    Private vouchertypeCompare_id As Integer
    Private CompanyCompare_Id As Integer
    Private FiscalYearCompare_Id As Integer
    Private Compare_Visible As Integer


    ''' <summary>
    ''' The command, adapter and dataset are kept as fields so they outlive a single method call.
    ''' They start as Nothing and must be created before any use.
    ''' </summary>
    Private sql_Coa As MySqlCommand
    Private Ds_Coa As DataSet
    Private Da_Coa As MySqlDataAdapter

    Private tag_visible As Integer
    Private Tag_VoucherTypeId As Integer
    ''' <summary>
    ''' tag_defaultId is a Long, unlike the Integer ids around it, so values stored here are not
    ''' limited to the Integer range.
    ''' </summary>
    Private tag_defaultId As Long
    Private AllSelected_Enabled As Integer
    ''' <summary>
    ''' These two strings start as empty strings rather than Nothing, so string methods and
    ''' concatenation work on them before anything is selected.
    ''' </summary>
    Private SelectedItems As String = ""
    Private SelectedTags As String = ""

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because until then every control field is Nothing and
    ''' any access would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

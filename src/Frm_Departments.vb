' Declares one half of a Windows Forms partial class: the WithEvents control fields for its tabs,
' grids, toolbars, navigation buttons and combo boxes, plus private MySQL command, dataset and
' adapter objects and public display settings. The constructor calls InitializeComponent to create
' and lay out those controls. Dispose releases the components container before the base form is
' torn down. The control fields are Nothing until InitializeComponent assigns them, so the
' constructor must run before any of them is used.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_Departments
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in this class bind to these controls with Handles clauses
    ''' and lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Description As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Grd_Detail As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Entry As TabPage
    Friend WithEvents Tab_List As TabPage
    Friend WithEvents Grd_Results As DataGridView
    Friend WithEvents Txt_StandingCount As ToolStripLabel
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents Txt_StandingAt As ToolStripLabel
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents Lbl_FormCaption As Label
    Friend WithEvents Tb_Main As ToolStrip
    Friend WithEvents Tb_Add As ToolStripButton
    Friend WithEvents Tb_Delete As ToolStripButton
    Friend WithEvents Tb_Edit As ToolStripButton
    Friend WithEvents Tb_Revert As ToolStripButton
    Friend WithEvents Tb_Save As ToolStripButton
    Friend WithEvents Tb_find As ToolStripButton
    Friend WithEvents ToolStripTxt_Itembarcode As ToolStripTextBox
    Friend WithEvents tb_Close As ToolStripButton
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Cmb_FiscalYear As ComboBox
    Friend WithEvents Cmb_Company As ComboBox
    Friend WithEvents Move_First As ToolStripButton
    Friend WithEvents Move_Previous As ToolStripButton
    Friend WithEvents Tb_Refresh As ToolStripButton
    Friend WithEvents Move_Next As ToolStripButton
    Friend WithEvents Move_Last As ToolStripButton
    Friend WithEvents Cmd_ShowResults As Button
    Friend WithEvents Cmd_ShowMenu As Button
    Friend WithEvents PBar As ProgressBar
    Friend WithEvents Tab_Setup As TabPage
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Grd_Setup As DataGridView
    Friend WithEvents Tb_AddDeleteEditD As ToolStrip
    Friend WithEvents Tb_AddD As ToolStripButton
    Friend WithEvents Tb_DeleteD As ToolStripButton
    Friend WithEvents Tb_EditD As ToolStripButton
    Friend WithEvents Cmd_MoveFlpMaster As Button
    Friend WithEvents Cmd_MovePanelDetail As Button
    Friend WithEvents Cmd_ResizeDetailPanel As Button
    Friend WithEvents Tlp_DisplayId As TableLayoutPanel
    Friend WithEvents Flp_Master As FlowLayoutPanel
    Friend WithEvents Tlp_Name As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents Tlp_Description As TableLayoutPanel
    Friend WithEvents Cmd_ResizeFlpMaster As Button
    Friend WithEvents ULabelX1 As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents Label31 As Label
    Friend WithEvents SlcMultiCombo3 As slcMultiCombo.slcMultiCombo
    Friend WithEvents Flp_List As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel10 As TableLayoutPanel
    Friend WithEvents Tlp_LocationFindFrom As TableLayoutPanel
    Friend WithEvents Lbl_NameFind As Label
    Friend WithEvents Txt_Name As TextBox
    Friend WithEvents Txt_NameFind As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Cmb_IsItDefault As ComboBox

    Private RowPosition As Long
    Private AddorEdit As String = ""
    Private RecordOwner_UserId As Integer

    ''' <summary>
    ''' These objects are created with the form instance rather than per call, so they are never
    ''' Nothing when first used, and every method that uses them shares the same command, dataset
    ''' and adapter for the form's lifetime.
    ''' </summary>
    Dim sqlCmd_saletax As New MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySqlDataAdapter
    'FORM DEFALTS
    Public LetterHead_Visible As Integer
    ''' <summary>
    ''' These public fields, starting with LetterHead_Visible above, can be set by any code holding
    ''' the form instance; until assigned, the Integer fields read as zero and the String fields as
    ''' Nothing.
    ''' </summary>
    Public Description_Visible As Integer
    Public NavigationBar_Visible As Integer
    Public Name_Caption As String
    Public Description_Caption As String
    Public DisplayId_Caption As String
    Public LetterHead_Caption As String
    Public StartupTab_Name As String


    ''' <summary>
    ''' Declared as Object, so any value stored here is boxed and every use of it is late-bound
    ''' rather than type-checked at compile time.
    ''' </summary>
    Private TotalQtyCStandingAt As Object
    Private StandingCount As Object
    Dim Cmd_Results As New MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter
    ''' <summary>
    ''' A single Dim covers both names, so Col and Row are both Integer and both start at zero.
    ''' </summary>
    Dim Col, Row As Integer
    Dim dragging As Boolean
    Dim beginX As Integer
    Dim beginY As Integer

    ''' <summary>
    ''' InitializeComponent has to be the first step, because it is what assigns every WithEvents
    ''' control field declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the components container
        ' throws, so the form's own resources are still released.
        Try
            ' Managed components are only disposed when disposing is True. The Nothing check
            ' matters because components may never have been assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

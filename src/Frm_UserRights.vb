' Declares the controls and class-level state of a Windows Forms editor: navigation,
' add/edit/delete and save toolbars, two data grids, a tab control, and many checkbox, label and
' multi-select combo sets laid out in table panels. The constructor builds every control through
' InitializeComponent, and Dispose releases the designer container before the base form. The
' remaining fields hold MySQL command, adapter and dataset objects plus integer, boolean and
' string settings. They keep their type defaults until code assigns them.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UserRights
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form still releases its window handle and base resources.
        Try
            ' disposing is False when this is reached from the finalizer, and then managed objects
            ' are left alone. components stays Nothing when no container was created, which is why
            ' it is checked before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base form apply the same managed versus finalizer
            ' split as this override.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses, and assigning a
    ''' different control to one of these fields moves those handlers to it. Friend lets any code in
    ''' the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents Txt_UserName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_UserId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_AddDeleteEditD As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tb_close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Rights As System.Windows.Forms.DataGridView
    Friend WithEvents Chk_Company As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These multi-select fields use the slcMultiCombo.slcMultiCombo type from the slcMultiCombo
    ''' namespace, so the form only compiles with a reference that supplies it.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Company As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Chk_FiscalYear As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_FiscalYear As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_BackDateEntryAllowedDays As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chk_BackDateEntryAllowed As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Letterhead As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Letterhead As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Chk_Location As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Location As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Chk_Rep As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Rep As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chk_Middleman As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Middleman As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Chk_PaymentTerms As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_PaymentTerms As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Chk_Currency As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Currency As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Credentials As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Inventory As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Accounts As System.Windows.Forms.TabPage
    Friend WithEvents Chk_DeductionBook As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_DeductionBook As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Chk_BankBook As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_BankBook As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Chk_CashBook As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_CashBook As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Tab_Backup As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_GmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_GmailId As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Txt_SendtoEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Chk_TimeServer As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_TimeServer As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Dt_EmailSendingTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_SendBackupEmail As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tab_Election As System.Windows.Forms.TabPage
    Friend WithEvents Tab_NewsMIS As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_Bureau As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Bureau As System.Windows.Forms.Label
    Friend WithEvents Cmb_Bureau As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Reporter As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SlcMultiCombo_Reporter As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Reporter As System.Windows.Forms.Label
    Friend WithEvents Chk_Bureau As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Reporter As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddChildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tab_Misc As System.Windows.Forms.TabPage
    Friend WithEvents Dt_ValildUpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_ValildUpto As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_StartupVouchertype As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tb_AddLike As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_MultiLoginAllowed As System.Windows.Forms.Label
    Friend WithEvents Chk_MultiLoginAllowed As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_UserType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_Message As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Chk_ShowHidePassword As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Tag As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Tag As slcMultiCombo.slcMultiCombo
    Friend WithEvents Chk_Tag As System.Windows.Forms.CheckBox
    Friend WithEvents Grd_RightsDetail As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_FbrPos As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_FBRPOS_CODE As System.Windows.Forms.TextBox
    Friend WithEvents Txt_FBRPOS_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Tab_HMS As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_Consultant As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chk_Consultant As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Consultant As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Consultant As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_AuditUser As System.Windows.Forms.Label
    Friend WithEvents Chk_AuditUser As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SlcMultiCombo_DeliveryRoutes As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_DeliveryRoutes As System.Windows.Forms.Label
    Friend WithEvents Chk_DeliveryRoutes As System.Windows.Forms.CheckBox
    Friend WithEvents Dt_WorkingHoursEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_WorkingHours As System.Windows.Forms.CheckBox
    Friend WithEvents Dt_WorkingHoursStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_WorkingHours As System.Windows.Forms.Label
    Friend WithEvents Panel_WorkingHours As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_WorkingDays As System.Windows.Forms.Label
    Friend WithEvents Panel_DeliveryDays As System.Windows.Forms.Panel
    ''' <summary>
    ''' The seven weekday checkboxes are separate fields rather than an array, so any code that
    ''' reads or sets them has to address each one by name.
    ''' </summary>
    Friend WithEvents chk_DDsunday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDsat As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDfri As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDwednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDthursday As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A Long field starts at 0 when the form is created, so a position read before anything sets
    ''' it points at the first index.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' The string starts as Nothing, not as a mode value, until some code assigns it.
    ''' </summary>
    Dim AddorEdit As String

    'Object for SQL_SMS Communication
    Dim sqlCmd_user As New MySqlCommand
    ''' <summary>
    ''' A single DataSet shared by every caller. DataAdapter.Fill adds to a table that already
    ''' exists rather than replacing it, so refilling the same table without clearing it keeps the
    ''' earlier rows alongside the new ones.
    ''' </summary>
    Dim ds_user As New DataSet
    ''' <summary>
    ''' Also created with New at construction, so the adapter is never Nothing even before any
    ''' command is attached to it.
    ''' </summary>
    Dim da_user As New MySqlDataAdapter

    ''' <summary>
    ''' Boolean fields start False, so the flag reads as not loading until code sets it.
    ''' </summary>
    Dim Loading As Boolean
    ''' <summary>
    ''' Declared with no bounds, so the array is Nothing until it is assigned or sized with ReDim.
    ''' Indexing it before then throws. The group box field below is likewise Nothing until
    ''' assigned.
    ''' </summary>
    Dim rb_() As Label
    Dim groupbx_ro As GroupBox
    ''' <summary>
    ''' Both integers start at 0 until code sets them.
    ''' </summary>
    Dim RecordOwner_UserId As Integer
    Dim BureauVouchertype_Id As Integer
    ''' <summary>
    ''' In VB.NET a single As clause applies to every name in a comma list, so each of these six
    ''' fields is an Integer that starts at 0.
    ''' </summary>
    Dim Accounts_Visible, Inventory_Visible, Backup_Visible, Election_Visible, NewsMIS_Visible, Misc_Visible As Integer
    ''' <summary>
    ''' The same shared As Integer rule applies here, and both fields start at 0.
    ''' </summary>
    Dim Validity_visible, ModuleDetail_visible As Integer
    Dim saveas_visible As Integer
    Dim fbr_visible As Integer
    ''' <summary>
    ''' Both names take the Integer type from the one As clause and begin at 0.
    ''' </summary>
    Dim hms_visible, audit_visible As Integer
    ''' <summary>
    ''' Both fields are Integers starting at 0, so a voucher type id read before assignment is 0.
    ''' </summary>
    Dim DeliveryRoute_Visible, DeliveryRoute_VouchertypeId As Integer
    ''' <summary>
    ''' The caption string is Nothing until assigned.
    ''' </summary>
    Dim DeliveryRoute_Caption As String
    ''' <summary>
    ''' Like the other visibility integers, this starts at 0 until code sets it.
    ''' </summary>
    Dim WorkingHours_Visible As Integer

    ''' <summary>
    ''' This command, dataset and adapter are declared without New, so each is Nothing until
    ''' assigned. Calling a member on one before that throws a NullReferenceException.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter

    'Object for SQL_SMS Communication
    Dim sql_Coa1 As MySqlCommand
    Dim Ds_Coa1 As DataSet
    Dim Da_Coa1 As MySqlDataAdapter

    ''' <summary>
    ''' InitializeComponent creates and lays out every control, and until it runs each WithEvents
    ''' field is Nothing. Any code that touches a control, including anything added to this
    ''' constructor, has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' A designer-generated Windows Forms partial class that declares the controls of a data-entry
' screen: tab pages, DataGridViews, toolstrips with buttons, combo boxes, date pickers, text boxes
' and labels. It also declares per-instance fields, including a MySQL command, data adapter and
' DataSet that are created with the form. The constructor calls InitializeComponent, which creates
' and lays out the controls, so the control fields stay Nothing until that call returns. Dispose
' releases the designer's component container first and then hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class is disposed even if disposing the component
        ' container throws, so the window handle and child controls are still released.
        Try
            ' The disposing flag is False when the call comes from the finalizer, and managed
            ' objects must not be touched then. The container is also Nothing when no component
            ' needing one was added, so both checks are needed before calling Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and releases the window handle, and this
            ' runs on both the disposing and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these fields through Handles clauses. Friend makes
    ''' each control reachable from any code in the same assembly. The designer assigns every field
    ''' in InitializeComponent, and if a field is reassigned, the handlers move to the new object.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Txt_CreditTotal As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DebitTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Difference As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Entry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Status As System.Windows.Forms.TabPage
    Friend WithEvents Tab_List As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This control's type comes from the slcMultiCombo namespace, not from System.Windows.Forms,
    ''' so the form needs that assembly referenced to build.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_AmountTo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Txt_AmountFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_Narration As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_JV As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddJVd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteJVd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditJvd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_PartyLedger As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_ShowPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyLedger As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_MontlyDisplayId As System.Windows.Forms.Panel
    ''' <summary>
    ''' Txt_VoucherPrefix, Txt_VoucherSuffix and Txt_VoucherMonth are declared as Label despite the
    ''' Txt_ prefix. They only display text and cannot take keyboard input, so code that treats them
    ''' as TextBox members would not compile.
    ''' </summary>
    Friend WithEvents Txt_VoucherPrefix As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherSuffix As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherMonth As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Dt_Voucher As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Description As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherId As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel_Settlement As System.Windows.Forms.Panel
    Friend WithEvents Grd_Settlement As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddSettlementd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteSettlementd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditSettlementd As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlcMultiCombo_RepFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_RepFind As System.Windows.Forms.Label
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionChangeRep As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These separators only draw dividers between toolstrip items and raise no useful events.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Tb_StatusSelectedDebits and Tb_StatusSelectedCredits are ToolStripLabels, so they show text
    ''' inside a toolstrip but cannot be clicked like buttons.
    ''' </summary>
    Friend WithEvents Tb_StatusSelectedDebits As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel11 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCredits As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_ChangeRep As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ChangeRep As System.Windows.Forms.Label
    Friend WithEvents Tb_ChangeRep As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeRepCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ChangeRepOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlcMultiCombo_ChangeRep As slcMultiCombo.slcMultiCombo
    Friend WithEvents Panel_ListFilter As System.Windows.Forms.Panel
    Friend WithEvents SlcMultiCombo_LetterheadFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_LetterheadFind As System.Windows.Forms.Label
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_TagFind As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionChangeTag As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_ChangeTag As System.Windows.Forms.Panel
    Friend WithEvents Cmb_ChangeTag As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ChangeTag As System.Windows.Forms.Label
    Friend WithEvents Tb_ChangeTag As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeTagCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ChangeTagOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_PrintResults As System.Windows.Forms.Button
    Friend WithEvents Tb_ActionDeleteSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_ChangeAccount As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ChangeAccount As System.Windows.Forms.Label
    Friend WithEvents Tb_ChangeAccount As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeAccountCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ChangeAccountOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlcMultiCombo_ChangeAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tb_ActionChangeAccount As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlcMultiCombo_TagFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' A ToolStripDropDownButton opens a menu of ToolStripMenuItem entries, and
    ''' NewToolStripMenuItem is declared as one of those items.
    ''' </summary>
    Friend WithEvents Tb_ConvertToAnotherVoucherType As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Tb_ActionApproveSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_StatusFooter As System.Windows.Forms.Label
    Friend WithEvents Lbl_FindApproved As System.Windows.Forms.Label
    Friend WithEvents Cmb_FindApproved As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Dim at class level declares a Private field, so RowPosition and the other Dim fields below
    ''' can only be used inside this class. RowPosition is a Long, a 64-bit value, while most of the
    ''' flags here are 32-bit Integers.
    ''' </summary>
    Dim RowPosition As Long
    Dim IsPosted As Integer
    Dim SingleEntryAllowedinJV_Action As Integer
    ''' <summary>
    ''' These three MySQL objects are created by field initializers, which run before the body of
    ''' Sub New. They therefore exist before InitializeComponent, and each form instance gets its
    ''' own command, DataSet and adapter.
    ''' </summary>
    Dim sqlCmd_JV As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_JV As New DataSet
    Dim da_JV As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' The Public fields from here on can be set by whoever creates the form, after construction
    ''' and before the form is shown. Nothing in the constructor resets them.
    ''' </summary>
    Public DisplayType_Id As Integer
    Public AddorEdit As String
    Public SearchVoucherType_Id As String
    Public SearchById_Visible As Integer
    Public SearchByName_Visible As Integer
    Public PrintType_Id As Integer
    Public Multidimensional_Address As Integer
    Public CurrencyVoucherType_Id As Integer
    Public Currency_Visible As Integer
    Public Against_VoucherTypeId As String
    Public AgainstCoaLink As Integer
    Public PreviousBalance_Visible As Integer
    Public Rep_caption As String
    Public Rep_Visible As Integer
    Public Rep_VoucherTypeId As Integer
    Public ChangeRep_Visible As Integer
    Public LetterHead_Id As Integer
    Public LetterHeadEnabled As Integer
    Public LetterHead_visible As Integer
    Public Voucher_Prefix As String
    ''' <summary>
    ''' AgingStarting_Date is declared As Object, so it can hold a value of any type, including
    ''' Nothing, and a reader must cast or convert it before use.
    ''' </summary>
    Public AgingStarting_Date As Object
    Public FinancialEntries As Integer
    Public tag_visible As Integer
    Public Tag_VoucherTypeId As Integer
    ''' <summary>
    ''' ChangeAccountSelected_Visible, ConvertToAnotherVoucherType_Visible and MasterRecord_Sorting
    ''' are Private, unlike the neighbouring Public fields, so callers outside the class cannot set
    ''' them.
    ''' </summary>
    Dim ChangeAccountSelected_Visible As Integer
    Dim ConvertToAnotherVoucherType_Visible As Integer
    Dim MasterRecord_Sorting As Integer
    Public Tender_Visible As Integer
    Public Tender_VoucherTypeId As Integer
    Public Decimals As Integer
    ''' <summary>
    ''' tag_defaultId and CurrencyDefault_Id are Long, whereas the other Id fields are Integer, so
    ''' assigning them to an Integer needs a narrowing conversion that can overflow.
    ''' </summary>
    Public tag_defaultId As Long
    Public SaveDirect_Enabled As Integer
    Public CurrencyDefault_Id As Long
    Public Urdu_Visible As Integer
    Public ref_visible As Integer
    Public RememberNarration_Enabled As Integer
    ''' <summary>
    ''' ZeroValueCannotSave_Enabled and Approval_Required are Private Integers with a default of 0
    ''' until code in the class assigns them.
    ''' </summary>
    Dim ZeroValueCannotSave_Enabled As Integer
    Dim Approval_Required As Integer

    ''' <summary>
    ''' The constructor only runs InitializeComponent, which builds the controls, sets their
    ''' properties and wires their WithEvents fields. Any added setup that touches a control must
    ''' come after that call, because before it the control fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

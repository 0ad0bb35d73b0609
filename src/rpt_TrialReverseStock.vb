' Holds the designer-declared half of a Windows Forms report window: inputs for a date range,
' fiscal year, company and sale voucher types, action buttons, result and item-ledger grids, and a
' bank of BackgroundWorker components with a timer and status labels. The WithEvents control
' fields stay Nothing until something assigns them, and in a designer-generated form that is
' InitializeComponent, which the constructor calls first. The plain fields below start at their
' type defaults. Dispose releases the shared components container before disposing the form
' itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_TrialReverseStock
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmd_UpdateAverageCosting As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowIncomeStatement As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Each BackgroundWorker runs only one operation at a time and throws if RunWorkerAsync is
    ''' called while it is busy, so overlapping work needs separate instances like these.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker6 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker8 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker9 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker10 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker11 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker12 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker13 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker14 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker15 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker16 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker17 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker41 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker42 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker43 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker44 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker45 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker46 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker47 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker48 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker49 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker50 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update labels such as
    ''' Lbl_Queued without marshalling calls.
    ''' </summary>
    Friend WithEvents Tmr_UpdateStatus As System.Windows.Forms.Timer
    Friend WithEvents Lbl_Finished As System.Windows.Forms.Label
    Friend WithEvents Lbl_Started As System.Windows.Forms.Label
    Friend WithEvents Lbl_Queued As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Flp_Options As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tb_Options As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_SaleVoucherType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_SaleVoucherType As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_SaleVoucherType As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmd_UpdateAverageCostingErrors As System.Windows.Forms.Button
    Friend WithEvents Grd_ItemLedger As System.Windows.Forms.DataGridView
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_ShowIncomeStatementWA As System.Windows.Forms.Button

    Dim ds_items As DataSet
    ''' <summary>
    ''' Starts at -1 rather than 0, because 0 is a valid DataGridView row index.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' A four-dimensional Object array that starts empty, so its length is 0 until it is resized.
    ''' </summary>
    Dim RowStatus(,,,) As Object = {}

    ''' <summary>
    ''' These six Integer counters all start at 0 when the form is constructed.
    ''' </summary>
    Private Queued As Integer
    Private Started As Integer
    Private Finished As Integer
    Private Queued2 As Integer
    Private Started2 As Integer
    Private Finished2 As Integer

    ''' <summary>
    ''' These fields have no As clause, so they are typed Object, which compiles only with Option
    ''' Strict Off and makes every operation on them late-bound.
    ''' </summary>
    Private vouchertype_id
    Private ProductionType_VoucherTypeId
    Private PrintType3_Id
    Private PrintType4_Id
    Private RawMaterialVoucherType_Id
    Private Sale2VoucherType_Id
    Private IssueOfMaterialVoucherType_Id
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private UpdateMethod_id As Integer
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, so code reading them before
    ''' assignment must allow for Nothing.
    ''' </summary>
    Private Localtion_Id As String
    Private SaleReturnVoucherType_Id As String
    Private SaleVoucherType_Id As String
    Private PurchaseVouchertype_id As String
    Private ClosingBalType_VoucherTypeId As String

    Private MyFiscalyear_id As Integer
    Private MyCompanies_id As Integer

    ''' <summary>
    ''' Both DateTime fields start at DateTime.MinValue until assigned.
    ''' </summary>
    Private StartTime As DateTime
    Private EndTime As DateTime
    ''' <summary>
    ''' Starts at 0, so any limit it represents has no effect until a value is set.
    ''' </summary>
    Private MaxParallelUpdates As Integer
    Private EXP_Head_CoaId As String

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, or those fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' are left alone and only the base class cleans up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

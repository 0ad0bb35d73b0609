' Declares a Windows Forms window whose designer-declared controls include date, fiscal-year and
' company pickers, several command buttons, result and setup grids, a toolbar, a status timer and
' a bank of BackgroundWorker components. Alongside the controls it keeps form-wide state: a
' DataSet, a row cursor, an empty four-dimensional status array, two sets of
' queued/started/finished counters, voucher-type and location identifiers, and a parallelism
' limit. The constructor calls InitializeComponent before anything else, and Dispose releases the
' component container before handing off to the base Form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports iGreen.Controls.uControls.uLabelX
Imports System.ComponentModel
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_BOMupdateCosting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is still disposed even if releasing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components is Nothing if the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal runs last, so the form's own resources are released after the
            ' container's components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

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
    ''' Twenty-seven workers are declared, numbered 1 to 17 and 41 to 50; being WithEvents, any
    ''' Handles clauses on these fields follow whatever instance the field currently holds.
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
    Friend WithEvents Cmd_UpdateProductionCosting As System.Windows.Forms.Button
    Friend WithEvents Cmd_UpdateAverageCostofSales As System.Windows.Forms.Button

    Dim ds_items As DataSet
    ''' <summary>
    ''' Starts at -1, below the lowest grid row index of 0, so it refers to no row until code
    ''' assigns it.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' Created with length zero in all four dimensions, so any element access throws
    ''' IndexOutOfRangeException until the array is re-dimensioned.
    ''' </summary>
    Dim RowStatus(,,,) As Object = New Object(,,,) {}
    ''' <summary>
    ''' Each counter starts at zero; the trio on the next line is independent and also starts at
    ''' zero.
    ''' </summary>
    Dim Queued, Started, Finished As Integer
    Dim Queued2, Started2, Finished2 As Integer

    'SQL Data variables
    Dim vouchertype_id
    Dim ProductionType_VoucherTypeId As String
    Dim PrintType1_Id
    Dim PrintType2_Id
    Dim PrintType3_Id
    Dim PrintType4_Id
    Dim FinishedGoodVoucherType_Id As String
    Dim RawMaterialVoucherType_Id As String
    Dim Sale2VoucherType_Id As String
    Dim IssueOfMaterialVoucherType_Id As String

    ''' <summary>
    ''' Integer fields such as this one, the fiscal-year and company ids and MaxParallelUpdates
    ''' start at zero until code assigns them.
    ''' </summary>
    Dim UpdateMethod_id As Integer

    Dim Localtion_Id As String
    Dim MyFiscalyear_id As Integer
    Dim MyCompanies_id As Integer
    ''' <summary>
    ''' Both start at Date.MinValue, the default for Date, until assigned.
    ''' </summary>
    Dim StartTime, EndTime As Date

    Dim MaxParallelUpdates As Integer

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents control fields are populated before other
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

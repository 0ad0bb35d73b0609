' Partial designer class for a Windows Forms form. The constructor builds its controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form. The fields hold those controls, one shared MySQL command, adapter and dataset, and integer
' and string settings for the rest of the class.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because every WithEvents control field stays Nothing
    ''' until it is assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone and only the base cleanup runs.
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
    ''' WithEvents lets handler methods attach with Handles clauses, and the handlers move with the
    ''' control whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_StatusSelected As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel11 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_ListFilter As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_PrintDetail As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_DisplayIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_PrintSummary As System.Windows.Forms.Button
    Friend WithEvents Tb_AddDoubleEntry As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Class-level Dim fields are Private to this form, while the Public ones further down can be
    ''' set from other code.
    ''' </summary>
    Dim RowPosition As Long
    Dim IsPosted As Integer
    Public DisplayType_Id As Integer
    Dim SingleEntryAllowedinJV_Action As Integer
    ''' <summary>
    ''' A single command, dataset and adapter exist for each form instance, so every method of the
    ''' form works on the same objects instead of its own.
    ''' </summary>
    Dim sqlCmd_JV As New MySqlCommand
    Dim ds_JV As New DataSet
    Dim da_JV As New MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    Dim ChqDetail_Visible As Integer
    Dim DepositSlip_Visible As Integer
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
    Public AgingStarting_Date As Object
    Public FinancialEntries As Integer
    Public tag_visible As Integer
    Public Tag_VoucherTypeId As Integer
    Dim ChangeAccountSelected_Visible As Integer
    Dim ConvertToAnotherVoucherType_Visible As Integer
    Dim MasterRecord_Sorting As Integer
    Public Tender_Visible As Integer
    Public Tender_VoucherTypeId As Integer
    Public Decimals As Integer
    Public tag_defaultId As Long
    Public SaveDirect_Enabled As Integer

    Public CurrencyDefault_Id As Long
    Dim ZeroValueCannotSave_Enabled As Integer
    Dim Approval_Required As Integer
    Dim Inline_Editing As Integer

    Dim Col As Integer
    Dim Row As Integer
    ''' <summary>
    ''' New String(-1, -1) {} makes a 0-by-0 array rather than Nothing, so GetLength(0) and
    ''' GetLength(1) both return 0 without a null check.
    ''' </summary>
    Dim Clipboard_GrdSaleTax(,) As String = New String(-1, -1) {}
End Class

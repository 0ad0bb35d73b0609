' Declares the designer-side members of a Windows Forms form: a services grid, a dust-powder panel
' with heading, toolbar, add, delete and edit buttons and a grid, labels for rice milling figures,
' and plain fields for voucher type ids, default ids, visibility flags and record state. None of
' these fields is initialised, so each starts at its type default: zero for numbers and Nothing
' for strings.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Tb_Edit_Services As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance moves
    ''' those bindings to it.
    ''' </summary>
    Friend WithEvents Grd_Services As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_DustPowder As System.Windows.Forms.Panel
    Friend WithEvents Lbl_HeadingDustPowder As System.Windows.Forms.Label
    Friend WithEvents Tb_AddDeleteEdit_DustPowder As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add_DustPowder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete_DustPowder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit_DustPowder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_DustPowder As System.Windows.Forms.DataGridView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the Txt_ prefix these four are Label controls, so the user cannot type into them and
    ''' code must set their Text.
    ''' </summary>
    Friend WithEvents Txt_RiceMillingCharges As System.Windows.Forms.Label
    Friend WithEvents Txt_RiceMillingExtraCharges As System.Windows.Forms.Label
    Friend WithEvents Txt_RiceMillingDustPowderValue As System.Windows.Forms.Label
    Friend WithEvents Txt_RiceMillingContBill As System.Windows.Forms.Label

    ''' <summary>
    ''' Public fields, so code outside the form can assign these ids before use.
    ''' </summary>
    Public ProcessContractor_VoucherTypeId As Integer
    Public Customer_VoucherTypeId As Integer
    Public fileattachment_visible As Integer
    Public ftpServer_address As String
    Public FinancialEntries As Integer
    Public Article_VoucherTypeId As Integer
    Public Brand_VoucherTypeId As Integer
    Public Location_VoucherTypeId As Integer
    Public ProcessJobType_VouchertypeId As Integer
    Public PurchaseRice_VoucherTypeId As Integer
    Public LinkWith_VoucherTypeId As Integer
    Public crop_VoucherTypeId As Integer

    Private RowPosition As Long
    Private RecordOwner_UserId As Integer
    Private PrintType_Id As Integer
    Private Role_Id As Integer
    ''' <summary>
    ''' A String flag: under the default binary comparison, a check against it is case-sensitive,
    ''' and it stays Nothing until assigned.
    ''' </summary>
    Public AddorEdit As String
    Private ProcessContractor_DefaultId As Long
    Private Customer_DefaultId As Long
    Private ProcessJobType_DefaultId As Long

    Private ProcessContractor_Visible As Integer
    Private Customer_Visible As Integer
    Private ProcessJobType_Visible As Integer

    '/contract detail 


End Class

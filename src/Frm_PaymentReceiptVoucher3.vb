' Declares one part of a partial Windows Forms class. It releases the designer's component
' container when the form is disposed, holds per-instance settings and data-access objects for the
' form, and builds the controls in its constructor. Public fields can be set by any code holding
' the form instance, while the Dim fields are private to the class. The MySQL command, adapter and
' dataset are created with each form object and are shared by the members of the partial class
' that use them.
Imports MySql.Data.MySqlClient
Imports System.IO.Directory
Imports System.Net.Mime.MediaTypeNames
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form release its own resources even if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on explicit disposal, when disposing is True; during
            ' finalization only the base cleanup runs. The field stays Nothing when no container
            ' was ever assigned, so the check prevents a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Class Member Declarations"

    Dim RowPosition As Long
    Dim IsPosted As Integer
    ''' <summary>
    ''' These three data-access objects are built when the form is constructed, so they are never
    ''' Nothing unless something reassigns them.
    ''' </summary>
    Dim sqlCmd_JV As New MySqlCommand
    Dim ds_JV As New DataSet()
    Dim da_JV As New MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' Fields without an initializer start at their type's default: 0 for Integer and Long, Nothing
    ''' for String and Object. AddorEdit, SelectBook_Caption and SelectAccount_Caption start as
    ''' empty strings instead.
    ''' </summary>
    Public BookType_Id As Integer
    Public ChqDetail_Visible As Integer
    Public Against_VoucherTypeId As String
    Public PrintType_Id As Integer
    Public AmountPositive As Integer
    Public AgainstCoaLink As Integer
    Public AgainstTransacc_VoucherTypeId As String
    Public DisplayType_Id As Integer
    Public Book_VoucherTypeId As Integer
    Public CurrencyVoucherType_Id As Integer
    Public Currency_Visible As Integer
    Public Multidimensional_Address As Integer
    Public PreviousBalance_Visible As Integer
    Public Rep_caption As String
    Public Rep_Visible As Integer
    Public Rep_VoucherTypeId As Integer
    Public Rep_DefaultId As Long
    Public ChangeRep_Visible As Integer
    Public LetterHead_Id As Integer
    Public LetterHeadEnabled As Integer
    Public LetterHead_visible As Integer
    Public Voucher_Prefix As String
    Public SearchVoucherType_Id As String
    Public SearchById_Visible As Integer
    Public SearchByName_Visible As Integer
    Public AgingStarting_Date As Object
    Public ftpServer_address As String
    Public DepositSlip_Visible As Integer
    Public TaxDeduction_Visible As Integer
    Public TaxDeduction_CoaId As Object
    Public Book_DropdownStyle As Object
    Public FinancialEntries As Integer
    Public tag_visible As Integer
    Public tag_defaultId As Long
    Public Tag_VoucherTypeId As Integer
    Dim ChangeAccountSelected_Visible As Integer
    Dim ConvertToAnotherVoucherType_Visible As Integer
    Dim MasterRecord_Sorting As Integer
    Public Tender_Visible As Integer
    Public Tender_VoucherTypeId As Integer
    Public IncludeCoa_Id As String
    Public Decimals As Integer
    Public TaxDeduction_Caption As String
    Public TaxAddition_Visible As Integer
    Public TaxAddition_Caption As String
    Public TaxAddition_CoaId As Long
    Public CurrencyDefault_Id As Long
    Public BookDefault_Id As Long
    Public Book_enabled As Integer
    Public SaveDirect_Enabled As Integer
    Dim ZeroValueCannotSave_Enabled As Integer
    Dim Approval_Required As Integer
    Public AddorEdit As String = ""
    Public Urdu_Visible As Integer
    Public ref_visible As Integer
    Public SelectBook_Caption As String = ""
    Public SelectAccount_Caption As String = ""
    Public SelectBookMemo_Visible As Integer
    Public SelectBookMemo_Caption As String
    Public SelectAccountMemo_Visible As Integer
    Public SelectAccountMemo_Caption As String
    Public ChqDetailTID_Visible As Integer
    Public ChqDetailBank_Visible As Integer
    Public ChqDetailAccountName_Visible As Integer
    Public CheckForDuplicateDepositSlip_Enabled As Integer
    Public CheckForDuplicateChequeDetail_Enabled As Integer
    Public CheckForDuplicateChequeTID_Enabled As Integer
    Public Approval_defaultId As Integer
    Public Project_Visible As Integer
    Public Project_VoucherTypeId As Integer
    Public BalanceCol_Visible As Integer
    Public PreviousBalanceBook_Visible As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so it has to run here before any code
    ''' refers to them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

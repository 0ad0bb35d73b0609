' Holds the designer-side half of a Windows Forms form: the constructor builds the controls
' through InitializeComponent, Dispose releases the component container before the base form
' cleans up, and form-level fields keep shared state such as a dataset, counters and identifier
' values.
Imports iGreen.Controls.uControls.uLabelX
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Newtonsoft
Imports Newtonsoft.Json.Linq
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Threading
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_UpdateCost_FE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is always disposed, even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim ds_items As DataSet
    ''' <summary>
    ''' Starts at -1, below any valid zero-based index.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' Each of the four dimensions has upper bound -1, so the array starts empty with no elements.
    ''' </summary>
    Dim RowStatus(-1, -1, -1, -1) As Object
    Dim Queued As Integer

    Dim Started As Integer
    Dim Finished As Integer

    Dim Queued2 As Integer

    Dim Started2 As Integer
    Dim Finished2 As Integer

    Dim vouchertype_id
    Dim DebitType_VoucherTypeId
    Dim ReturnedMaterialType_VoucherTypeId
    Dim ProductionType_VoucherTypeId
    Dim ClosingBalType_VoucherTypeId
    Dim PrintType1_Id, PrintType2_Id, PrintType3_Id, PrintType4_Id, PrintType5_Id, PrintType6_Id, PrintType7_Id, PrintType8_Id
    Dim FinishedGoodVoucherType_Id, RawMaterialVoucherType_Id, SaleVoucherType_Id, SaleReturnVoucherType_Id, IssueOfMaterialVoucherType_Id
    Dim ExcemptedItemsCategory_Id
    Dim Expence_CoaTypeId, Income1_CoaTypeId, Income2_CoaTypeId
    Dim UpdateMethod_id As Integer

    Dim PurchaseVouchertype_id As String
    Dim RawMaterialVoucherObType_Id As Integer
    Dim Localtion_Id As String
    Dim InwardOfMaterialVoucherType_Id As Integer

    Dim MyFiscalyear_id As Integer
    Dim MyCompanies_id As Integer

    Dim StartTime As DateTime
    Dim EndTime As DateTime

    Dim MaxParallelUpdates As Integer

End Class

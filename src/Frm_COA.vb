' Holds the form-level state of Frm_COA: a MySQL command, adapter and dataset for its data, public
' fields that other code can read or assign, and a constructor that builds the designer controls.
Imports System.Windows.Forms
Imports Newtonsoft.Json

Imports MySql.Data.MySqlClient

Imports System.Data.SqlClient

Partial Public Class Frm_COA

    Dim loading As Boolean
    Public AddorEdit As String
    ''' <summary>
    ''' The command, dataset and adapter start as Nothing and are not created in this file.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    Dim RecordOwner_UserId As Integer
    Public LinkTo_Visible As Integer
    Public LinkTo_CoaVoucherTypeId As String
    Public CurrencyVoucherType_Id
    Public Currency_Visible
    Public rep_visible As Integer
    Public RepVoucherType_Id As Integer
    Public FinancialEntries As Integer
    Public compare_Visible As Integer
    Public vouchertypeCompare_id As Integer
    Public CompanyCompare_Id As Integer
    Public FiscalYearCompare_Id As Integer
    Public tag_visible As Integer
    Public tag_VoucherTypeId As Integer
    Public SortingType_Id As Integer
    Dim DragDrop_Allow As Integer
    Public tag_defaultId As Long
    Public Urdu_Visible As Integer
    Public ref_visible As Integer


    ''' <summary>
    ''' Starts at 2, while both id fields below start at 0.
    ''' </summary>
    Private RefreshAction As Integer = 2
    Private CoaToCopy_Id As Int64 = 0
    Public MoveToAnotherCoa_id As Int64 = 0

    ''' <summary>
    ''' Calls InitializeComponent so that the designer-created controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

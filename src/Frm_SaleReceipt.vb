' Declares the instance state of a receipt form's partial class: a MySQL command, data adapter and
' dataset for database access, plus many settings fields for the form's layout and behaviour.
' Because the class is partial, every field here is visible to all other parts of the same class.
' The fields are integer flags, caption strings and voucher type or record identifiers. No methods
' appear here, so nothing here fixes the order in which these fields are set or read.
Imports System.Math
Imports System.Drawing.Image
Imports System.Drawing.Printing
Imports HtmlAgilityPack
Imports BarcodeLib.Barcode.QRCode
Imports BarcodeLib
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Follows the usual Windows Forms designer pattern; the field stays Nothing until something
    ''' assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Dim RowPosition As Long
    Dim AddorEdit As String
    ''' <summary>
    ''' As New creates the command, dataset and adapter together with each form instance, so every
    ''' open form has its own three objects and they are never Nothing.
    ''' </summary>
    Dim sqlCmd_SaleReceipt As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_SaleReceipt As New DataSet
    Dim da_SaleReceipt As New MySql.Data.MySqlClient.MySqlDataAdapter

    ''' <summary>
    ''' Declared without a size, so the array is Nothing until it is given elements with ReDim or
    ''' assigned.
    ''' </summary>
    Dim rb_() As Label

    Dim groupbx_ro As Panel
    ''' <summary>
    ''' These fields are Public so code outside the form can set them; the plain Dim fields are
    ''' Private to the class.
    ''' </summary>
    Public Party_VoucherTypeId As String
    Public ReceiptAgainst_VoucherTypeId As String
    Public AmountPositve As Integer
    Public TaxColumnVisible As Integer
    Public PrintType_Id As Integer
    Public AccLedgerEffect As Integer
    Public LetterHead_Id As Integer
    Public LetterHeadEnabled As Integer
    Public PartyHistory_Visible As Integer
    Public PartyBalance_Visible As Integer
    Public LocationEnabled As Integer
    Dim Location_Id As Long
    Dim Middleman_Id As Long
    Dim Rep_Id As Long
    Dim Forward_Actiontype As Integer
    Dim MiddlemanEnabled As Integer
    Dim RepEnabled As Integer

    'For Details
    Dim LetterHead_Visible As Integer
    ''' <summary>
    ''' The visibility settings are Integers rather than Booleans, and each starts at 0 until
    ''' assigned.
    ''' </summary>
    Dim Ref_Visible As Integer
    Dim Date_Visible As Integer
    Dim PartyCodeSearch_Visible As Integer
    Dim PartySearch_Visible As Integer
    Dim PartyDetail_Visible As Integer
    Dim PartyCellNo_Visible As Integer
    Dim PartyType_Visible As Integer
    Dim Location_Visible As Integer
    Dim Middleman_Visible As Integer
    Dim Rep_Visible As Integer
    Dim Amount_Visible As Integer
    Dim Disc_Visible As Integer
    Dim TaxDed_Visible As Integer
    Dim ChqDated_Visible As Integer
    Dim ChqDetail_Visible As Integer
    Dim Remarks_Visible As Integer
    Dim ChqClearanceStatus_Visible As Integer
    Dim DetailGrid_Visible As Integer

    'For Caption NAme
    Dim LetterHead_Caption As String
    ''' <summary>
    ''' Caption strings start as Nothing, not as an empty string, until assigned.
    ''' </summary>
    Dim Ref_Caption As String
    Dim Date_Caption As String
    Dim PartyCodeSearch_Caption As String
    Dim PartySearch_Caption As String
    Dim PartyDetail_Caption As String
    Dim PartyCellNo_Caption As String
    Dim PartyType_Caption As String
    Dim Location_Caption As String
    Dim Middleman_Caption As String
    Dim Rep_Caption As String
    Dim Amount_Caption As String
    Dim Disc_Caption As String
    Dim TaxDed_Caption As String
    Dim ChqDated_Caption As String
    Dim ChqDetail_Caption As String
    Dim Remarks_Caption As String
    ''' <summary>
    ''' Long identifiers such as these default to 0 when never set.
    ''' </summary>
    Dim ChqStatusId_Default As Long
    Dim ChqStatusCoaId_Default As Long
    Dim Multidimensional_Address As Integer
    Dim Zone_Caption As String
    Dim ZoneVoucherType_Id As Integer
    Dim BuildingVoucherType_Id As Integer
    Dim Subscription_visible As Integer
    Dim Subscription_VoucherTypeId As Integer
    Dim BarcodeActive As Integer

    Dim RateColumnVisible As Integer

    Dim location_VoucherTypeId As Integer
    Dim middleman_VoucherTypeId As Integer
    Dim rep_VoucherTypeId As Integer

    Dim Currency_Visible As Integer
    Dim CurrencyVoucherType_Id As Integer

    Dim RecordOwner_UserId As Integer
    Dim SetupVoucherTypeDone As Integer
    Dim ChequeStatus_VoucherTypeId As Integer
    Dim FinancialEntries As Integer

    Dim SchTransVoucherType_Id As Integer
    Dim SchTrans_Visible As Integer
    Dim BarcodeScanTab_Visible As Integer


    Dim Job_Visible As Integer
    Dim SubJob_VoucherTypeId As Integer

    Dim Candidate_VoucherTypeId As Integer
    Dim Candidate_Visible As Integer

    Dim newDate_Id As Integer
    ''' <summary>
    ''' Typed as Object, so it can hold a value of any type, and it starts as Nothing.
    ''' </summary>
    Dim StartWith_RefDateParty As Object

    Dim tag_visible As Integer
    Dim Tag_VoucherTypeId As Integer
    Dim tag_defaultId As Long

End Class

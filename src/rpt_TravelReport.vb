' Declares the designer half of a Windows Form. The constructor builds its controls and Dispose
' releases the component container before the base form cleans up. A block of private fields holds
' form-wide state: voucher type ids, print type ids, captions, option values and visibility flags.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first, so the form's controls exist before any other code uses
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, managed objects are left alone. When no component was
            ' registered, components stays Nothing and is skipped.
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
    ''' These voucher type ids are held as String, unlike the print type ids below, which are
    ''' Integer.
    ''' </summary>
    Dim baseTrans_VoucherType_Id As String
    Dim Party_VoucherTypeId As String
    Dim Item_VoucherTypeId As String
    Dim PartyType_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As String
    Dim PrintType0_Id As Integer
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    Dim PrintType3_Id As Integer
    Dim PrintType4_Id As Integer
    Dim PrintType5_Id As Integer
    Dim PrintType6_Id As Integer
    Dim PrintType7_Id As Integer
    Dim PrintType8_Id As Integer
    Dim location_VoucherTypeId As String
    Dim LocationTo_VoucherTypeId As String
    Dim middleman_VoucherTypeId As String
    Dim rep_VoucherTypeId As String

    Dim zone_VoucherTypeId As String

    ''' <summary>
    ''' Visibility is kept as Integer flags rather than Boolean.
    ''' </summary>
    Dim Party_visible As Integer
    Dim Serialized_Inventory As String
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption As String
    Dim Attrib2_Caption As String
    Dim Attrib3_Caption As String
    Dim Attrib4_Caption As String
    ''' <summary>
    ''' With no As clause, this field is typed Object, as are Origin_Caption, Group1_option and
    ''' Group2_option.
    ''' </summary>
    Dim Attrib5_Caption
    Dim CustType_Caption As String
    Dim Customer_Caption As String
    Dim ItemType_Caption As String
    Dim Item_Caption As String
    Dim Location_Caption As String
    Dim Rep_Caption As String
    Dim Middleman_Caption As String
    Dim Zone_Caption As String
    Dim BrandVoucherType_Id As String
    Dim BrandcustVoucherType_Id As String
    Dim OriginVoucherType_Id As String
    Dim Group1VoucherType_Id As String
    Dim Group2VoucherType_Id As String
    Dim Barcode_Caption As String
    Dim HeadofArticle_Caption As String
    Dim DateCase As Integer
    Dim BarcodeActive As Integer
    Dim BrandCust_Caption As String
    Dim Brand_Caption As String
    Dim Origin_Caption
    Dim Group1_option
    Dim Group2_option
    Dim PrintText1 As String
    Dim PrintText2 As String
    Dim PendingTrans_VoucherType_Id As String
    Dim Serial_visible As Integer
    Dim Attrib1_Visible As Integer
    Dim Attrib2_Visible As Integer
    Dim Attrib3_Visible As Integer
    Dim Attrib4_Visible As Integer
    Dim Attrib5_Visible As Integer
End Class

' Partial Windows Form class that declares per-instance fields for voucher type identifiers held
' as strings, integer print type and visibility settings, and caption texts; its constructor runs
' the designer's component setup, and Dispose releases the designer's component container before
' the base form does its own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim baseTrans_VoucherType_Id, Party_VoucherTypeId, Item_VoucherTypeId, PartyType_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As String
    Dim PrintType0_Id, PrintType1_Id, PrintType2_Id, PrintType3_Id, PrintType4_Id, PrintType5_Id, PrintType6_Id, PrintType7_Id, PrintType8_Id As Integer
    Dim location_VoucherTypeId As String
    Dim LocationTo_VoucherTypeId As String
    Dim middleman_VoucherTypeId As String
    Dim rep_VoucherTypeId As String
    Dim zone_VoucherTypeId As String
    Dim Party_visible As Integer
    Dim Serialized_Inventory As String
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, Attrib4_Caption As String
    ''' <summary>
    ''' Attrib5_Caption, Origin_Caption and the two group options are typed Object, unlike the
    ''' String captions, so they accept any value without conversion.
    ''' </summary>
    Dim Attrib5_Caption As Object
    Dim CustType_Caption, Customer_Caption As String
    Dim ItemType_Caption, Item_Caption As String
    Dim Location_Caption, Rep_Caption, Middleman_Caption, Zone_Caption As String
    Dim BrandVoucherType_Id As String
    Dim BrandcustVoucherType_Id As String
    Dim OriginVoucherType_Id As String
    Dim Group1VoucherType_Id, Group2VoucherType_Id As String
    Dim Barcode_Caption, HeadofArticle_Caption As String
    Dim DateCase As Integer
    Dim BarcodeActive As Integer
    Dim BrandCust_Caption As String
    Dim Brand_Caption As String
    Dim Origin_Caption As Object
    Dim Group1_option, Group2_option As Object
    Dim PrintText1, PrintText2 As String
    Dim PendingTrans_VoucherType_Id As String
    Dim Serial_visible As Integer
    Dim Attrib1_Visible As Integer
    Dim Attrib2_Visible As Integer
    Dim Attrib3_Visible As Integer
    Dim Attrib4_Visible As Integer
    Dim Attrib5_Visible As Integer
    Dim DetailLinked_VoucherTypeId, DetailLinked_crosscheck_vouchertypeid As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only when it exists, since components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

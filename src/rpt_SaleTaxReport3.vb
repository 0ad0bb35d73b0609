' Designer half of a Windows Forms form: it disposes the designer's component container, declares
' report-setting fields (voucher type ids, captions, visibility flags, Crystal Reports parameters)
' and builds the controls in its constructor.
Imports System
Imports System.Data.DataView
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form disposal run even if disposing the component
        ' container throws.
        Try
            ' The container is released only on explicit disposal, not from the finalizer path,
            ' and the Nothing check covers a form whose designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim baseTrans_VoucherType_Id As String
    Dim Party_VoucherTypeId As String
    Dim Item_VoucherTypeId As String
    Dim PartyType_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As String
    ''' <summary>
    ''' These eleven integer ids, numbered 0 through 10, pair by number with the eleven captions
    ''' declared on the next line.
    ''' </summary>
    Dim PrintType0_Id, PrintType1_Id, PrintType2_Id, PrintType3_Id, PrintType4_Id, PrintType5_Id, PrintType6_Id, PrintType7_Id, PrintType8_Id, PrintType9_Id, PrintType10_Id As Integer
    Dim PrintType0_Caption, PrintType1_Caption, PrintType2_Caption, PrintType3_Caption, PrintType4_Caption, PrintType5_Caption, PrintType6_Caption, PrintType7_Caption, PrintType8_Caption, PrintType9_Caption, PrintType10_Caption As String
    Dim location_VoucherTypeId As String
    Dim LocationTo_VoucherTypeId As String
    Dim middleman_VoucherTypeId As String
    Dim rep_VoucherTypeId As String
    Dim zone_VoucherTypeId As String
    ''' <summary>
    ''' Visibility flags are held as Integer rather than Boolean.
    ''' </summary>
    Dim Party_visible As Integer
    Dim Serialized_Inventory As String
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, Attrib4_Caption As String
    ''' <summary>
    ''' With no As clause this field is typed Object, as are Origin_Caption, Group1_option and
    ''' Group2_option.
    ''' </summary>
    Dim Attrib5_Caption
    Dim CustType_Caption, Customer_Caption, ItemType_Caption, Item_Caption, Location_Caption, Rep_Caption, Middleman_Caption, Zone_Caption As String
    Dim BrandVoucherType_Id As String
    Dim BrandcustVoucherType_Id As String
    Dim OriginVoucherType_Id As String
    Dim Group1VoucherType_Id As String
    Dim Group2VoucherType_Id As String
    Dim Barcode_Caption As String
    Dim HeadofArticle_Caption As String
    Dim DateCase, BarcodeActive As Integer
    Dim BrandCust_Caption As String
    Dim Brand_Caption As String
    Dim Origin_Caption
    Dim Group1_option
    Dim Group2_option
    Dim PrintText1 As String
    Dim PrintText2 As String
    Dim PendingTrans_VoucherType_Id As String
    Dim PendingTrans2_VoucherType_Id As String
    Dim Serial_visible, Attrib1_Visible, Attrib2_Visible, Attrib3_Visible, Attrib4_Visible, Attrib5_Visible As Integer
    Dim DetailLinked_VoucherTypeId As String
    Dim DetailLinked_crosscheck_vouchertypeid As String
    ''' <summary>
    ''' Until assigned, this holds the default Date value of 1 January 0001.
    ''' </summary>
    Dim AgingStarting_Date As Date
    ''' <summary>
    ''' Each form instance gets its own empty Crystal Reports ParameterFields collection when it is
    ''' constructed.
    ''' </summary>
    Dim pFields As New ParameterFields
    Dim DeliveryRoute_Visible As Integer
    Dim DeliveryRoute_VouchertypeId As Integer
    Dim DeliveryRoute_Caption As String

    ''' <summary>
    ''' InitializeComponent must run before any code that touches the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Partial form class whose shown part only declares per-instance state: voucher type identifiers
' for lookup categories, three print type identifiers, and visibility flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim DateCase As Integer
    Dim baseTrans_VoucherType_Id As String

    Dim Party_VoucherTypeId As Integer
    Dim Article_VoucherTypeId As Integer
    Dim PackingMaterial_VoucherTypeId As Integer
    ''' <summary>
    ''' These four identifiers are String, unlike the neighbouring Integer ones, so they start as
    ''' Nothing rather than zero.
    ''' </summary>
    Private CommissionAgent_VoucherTypeId As String
    Private LabourContractor_VoucherTypeId As String
    Private UnloadingContractor_VoucherTypeId As String
    Private OtherServicesCont_VoucherTypeId As String
    Private Crop_VoucherTypeId As Integer
    Private Location_VoucherTypeId As Integer
    Private Brand_VoucherTypeId As Integer
    Private PrintType1_Id As Integer
    Private PrintType2_Id As Integer
    Private PrintType3_Id As Integer

    ''' <summary>
    ''' The visibility settings are Integer, not Boolean, so each starts at zero.
    ''' </summary>
    Dim CommissionAgent_Visible As Integer
    Dim LabourContractor_Visible As Integer
    Dim UnloadingContractor_Visible As Integer
    Dim OtherServicesCont_Visible As Integer
    Dim Weighbridge_Visible As Integer
    Dim gp_visible As Integer
    Dim vehicle_visible As Integer
    Dim blt_visible As Integer
    Dim location_visible As Integer
    Dim crop_visible As Integer
    Dim brand_visible As Integer
    Dim bagtype_visible As Integer
    Dim remarks_visible As Integer
    ''' <summary>
    ''' Process contractor and process job type each pair an identifier with its own visibility
    ''' flag.
    ''' </summary>
    Private ProcessCont_VoucherTypeId As Integer
    Dim ProcessCont_visible As Integer
    Private ProcessJobType_VoucherTypeId As Integer
    Dim ProcessJobType_visible As Integer

End Class

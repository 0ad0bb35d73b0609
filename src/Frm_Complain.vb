' Declares the controls and form-level state of a Windows Forms complaint form, split across a
' partial class. The controls include a three-page tab control; entry inputs such as date,
' company, fiscal year, letter head, customer, location, priority, nature of complaint and
' technician; date-time pickers for technician, visit and solved times; and find filters (letter
' head, customer, date range and id range) beside a results grid. The plain Dim fields after the
' controls hold per-form settings: visibility flags, captions and voucher type ids, plus a MySQL
' command, adapter and dataset. Every member of the partial class reads and writes these fields.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Complain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses elsewhere in this partial class bind to these
    ''' controls, and reassigning one of these fields moves those handlers to the new control
    ''' instance.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Dt_Complain As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DtSaleReceipt As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_HowComplainSolved As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CustId As System.Windows.Forms.Label
    Friend WithEvents Lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its Txt prefix this is a Label, so the cell number can only be shown by setting Text
    ''' in code and cannot be typed by the user; the same holds for Txt_CustType below.
    ''' </summary>
    Friend WithEvents Txt_CustomerCellNo As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_CustType As System.Windows.Forms.Label
    Friend WithEvents Txt_CustType As System.Windows.Forms.Label
    Friend WithEvents Lbl_LetterHead As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHead As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Grd_PartyLedger As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_PartyLedger As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents TabMain_Entry As System.Windows.Forms.TabPage
    Friend WithEvents TabMain_Status As System.Windows.Forms.TabPage
    Friend WithEvents TabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHeadFind As System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_CustomerFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Lbl_Technician1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Technician1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_NatureOfComplain As System.Windows.Forms.Label
    Friend WithEvents Cmb_NatureOfComplain As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ComplainSolved As System.Windows.Forms.Label
    Friend WithEvents Lbl_VisitDateTime As System.Windows.Forms.Label
    Friend WithEvents Lbl_ComplainVisited As System.Windows.Forms.Label
    Friend WithEvents Lbl_TechnicianDateTime As System.Windows.Forms.Label
    Friend WithEvents Panel_List As System.Windows.Forms.Panel
    Friend WithEvents Panel_Solved As System.Windows.Forms.Panel
    Friend WithEvents Tb_Forward As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_SolvedCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SolvedOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These later declarations use unqualified type names, which resolve only because
    ''' System.Windows.Forms is imported at project level, since this file imports only the MySQL
    ''' client namespace.
    ''' </summary>
    Friend WithEvents Grd_MaintenanceParameters As DataGridView
    Friend WithEvents Tlp_Priority As TableLayoutPanel
    Friend WithEvents Label11 As Label
    Friend WithEvents Cmb_Priority As ComboBox
    Friend WithEvents SlcMultiCombo_Location As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' These three Txt_ fields are DateTimePicker controls, so their values are read as DateTime
    ''' through Value rather than parsed from text.
    ''' </summary>
    Friend WithEvents Txt_TechnicianDateTime As DateTimePicker
    Friend WithEvents Txt_VisitDateTime As DateTimePicker
    Friend WithEvents Txt_ComplainSolvedDateTime As DateTimePicker
    Friend WithEvents Flp_1 As FlowLayoutPanel
    Friend WithEvents Flp_2 As FlowLayoutPanel
    Friend WithEvents Flp_3 As FlowLayoutPanel
    Friend WithEvents Lbl_Location_Line2 As Label

    ''' <summary>
    ''' Long, so a row index held here must be narrowed to Integer before it can index a
    ''' DataGridView or DataTable row collection.
    ''' </summary>
    Dim RowPosition As Long
    Dim AddorEdit As String
    ''' <summary>
    ''' These three are created by field initializers, which run before the constructor body. A
    ''' single instance of each therefore lives for the form's whole lifetime and is shared by every
    ''' method. The adapter has no SelectCommand attached here, so one must be assigned before
    ''' calling Fill.
    ''' </summary>
    Dim sqlCmd_SaleReceipt As New MySqlCommand
    Dim ds_SaleReceipt As New DataSet
    Dim da_SaleReceipt As New MySqlDataAdapter
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim or assignment gives it
    ''' elements; indexing it earlier throws a NullReferenceException.
    ''' </summary>
    Dim rb_() As Label
    ''' <summary>
    ''' Holds no panel until code assigns one, so any access before that assignment fails.
    ''' </summary>
    Dim groupbx_ro As Panel
    ''' <summary>
    ''' Unlike the other voucher type ids this one is a String, so comparing it with the Integer ids
    ''' involves a conversion.
    ''' </summary>
    Dim Party_VoucherTypeId As String
    Dim PrintType_Id As Integer
    Dim LetterHead_Id As Integer
    ''' <summary>
    ''' The Enabled and Visible settings are Integers rather than Booleans, so each starts at 0
    ''' until loaded, and code must treat them as numbers.
    ''' </summary>
    Dim LetterHeadEnabled As Integer
    Dim PartyHistory_Visible As Integer
    Dim PartyBalance_Visible As Integer

    Dim LocationEnabled As Integer
    Dim Location_Id As Integer
    Dim NatureOfComplainEnabled As Integer
    Dim NatureOfComplain_Id As Integer
    Dim TechnicianEnabled As Integer
    Dim Technician_Id As Integer

    Dim LetterHead_Visible As Integer
    Dim Ref_Visible As Integer
    Dim Date_Visible As Integer
    Dim PartyCodeSearch_Visible As Integer
    Dim PartySearch_Visible As Integer
    Dim PartyDetail_Visible As Integer
    Dim PartyCellNo_Visible As Integer
    Dim PartyType_Visible As Integer

    Dim Location_Visible As Integer
    ''' <summary>
    ''' Caption strings start as Nothing and keep that value until loaded, so labels receive text
    ''' only after these fields are filled.
    ''' </summary>
    Dim LetterHead_Caption As String
    Dim Ref_Caption As String
    Dim Date_Caption As String
    Dim PartyCodeSearch_Caption As String
    Dim PartySearch_Caption As String
    Dim PartyDetail_Caption As String
    Dim PartyCellNo_Caption As String
    Dim PartyType_Caption As String
    Dim Location_Caption As String
    ''' <summary>
    ''' Voucher type ids default to 0 until loaded, so a query filtered by one before that point
    ''' matches only rows whose id is 0.
    ''' </summary>
    Dim BuildingVoucherType_Id As Integer

    Dim LocationVoucherType_Id As Integer

    Dim NatureOfComplainVoucherType_Id As Integer
    Dim TechnicianVoucherType_Id As Integer
    Dim HowComplainSolvedVouchertype_Id As Integer
    Dim NatureOfComplain_Visible As Integer
    Dim Technician_Visible As Integer

    Dim TechnicianDateTime_Visible As Integer
    Dim ComplainVisited_Visible As Integer
    Dim VisitDateTime_Visible As Integer
    Dim ComplainSolved_Visible As Integer
    Dim HowComplainSolved_Visible As Integer
    Dim ComplainSolvedDateTime_Visible As Integer


    ''' <summary>
    ''' Subscription and last-receipt flags are stored the same way as the complaint flags above.
    ''' </summary>
    Dim SubscriptionStatus_Visible As Integer
    Dim SubscribedUpto_Visible As Integer
    Dim SubscribedPackage_Visible As Integer
    Dim LastReceiptNumber_Visible As Integer
    Dim LastReceiptDate_Visible As Integer
    Dim LastReceivedAmount_Visible As Integer


    Dim NatureOfComplain_Caption As String
    Dim Technician_Caption As String

    Dim TechnicianDateTime_Caption As String
    Dim ComplainVisited_Caption As String
    Dim VisitDateTime_Caption As String
    Dim ComplainSolved_Caption As String
    Dim HowComplainSolved_Caption As String
    Dim ComplainSolvedDateTime_Caption As String

    Dim SubscriptionStatus_Caption As String
    Dim SubscribedUpto_Caption As String
    Dim SubscribedPackage_Caption As String
    Dim LastReceiptNumber_Caption As String
    Dim LastReceiptDate_Caption As String
    Dim LastReceivedAmount_Caption As String
    ''' <summary>
    ''' ComplainOfAsset_VoucherTypeId and ComplainOfAsset_Visible pair an id with its visibility
    ''' flag, the same pattern used by the Subscription fields further down.
    ''' </summary>
    Dim ComplainOfAsset_VoucherTypeId As Integer
    Dim ComplainOfAsset_Visible As Integer

    Dim ItemType_VoucherTypeId As Integer
    Dim NatureOfComplains_Visible As Integer
    Dim Technicians_Visible As Integer
    Dim MaintenanceParameters_Visible As Integer
    Dim Building_Caption As String
    Dim ComplainRole_Id As Integer
    ''' <summary>
    ''' Kept as an Integer flag like the visibility settings rather than as a Boolean.
    ''' </summary>
    Dim Multidimensional_Address As Integer
    Dim Zone_Caption As String
    Dim ZoneVoucherType_Id As Integer
    Dim Subscription_visible As Integer
    Dim Subscription_VoucherTypeId As Integer
    Dim RateColumnVisible As Integer
    Dim TaxColumnVisible As Integer
    Dim BarcodeActive As Integer
    ''' <summary>
    ''' Starts at 0, which stays in place until a loaded record sets an owner.
    ''' </summary>
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' The last of the per-form settings; like the other ids it remains 0 until a value is
    ''' assigned.
    ''' </summary>
    Dim BaseComplain_VoucherTypeId As Integer
End Class

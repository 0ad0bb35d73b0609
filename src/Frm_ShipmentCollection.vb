' Declares part of a designer-generated Windows Forms class: display labels, layout panels, a
' combo box and toolbar buttons, plus form-level integer ids and string settings. Each control is
' declared WithEvents, so methods of the class can attach to its events with Handles clauses.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Newtonsoft
Imports MySql.Data
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ThoughtWorks.QRCode
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Drawing2D
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Math
Imports System.Data.OleDb

Imports DORNEMEX.Common_Lib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents TableLayoutPanel26 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Despite the txt prefix these are Labels, so users cannot type into them; their Text is only
    ''' set from code for display.
    ''' </summary>
    Friend WithEvents txt_receipt_invoice_cheque_no As System.Windows.Forms.Label
    Friend WithEvents txt_receipt_invoice_cheque_date As System.Windows.Forms.Label
    Friend WithEvents txt_receipt_payment_method As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt_receipt_status As System.Windows.Forms.Label
    Friend WithEvents txt_receipt_message As System.Windows.Forms.Label
    Friend WithEvents Txt_TrackingDetail As System.Windows.Forms.Label
    Friend WithEvents Txt_DeliveryStatus As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel27 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Being WithEvents ToolStripButtons, a Click handler bound with Handles stays attached even
    ''' when the field is assigned a new button instance.
    ''' </summary>
    Friend WithEvents Tb_ActionMakeInvoiceSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlp_OurInvoice As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_OurInvoiceDated As System.Windows.Forms.Label
    Friend WithEvents Txt_OurInvoiceNo As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel28 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' A ComboBox can hold a selection or typed text, depending on its DropDownStyle, so code
    ''' reading it should check SelectedIndex for -1 before using the selection.
    ''' </summary>
    Friend WithEvents Cmb_ChqRcvdFromCourier As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionPrintInvoiceSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionWAInvoiceSelected As System.Windows.Forms.ToolStripButton

#Region "Variables Dictionary"
    '*****************************************************************************************************************************
    '************************              Create Date Dictionary for Existing variables           *******************************
    '*****************************************************************************************************************************
    ''1    
    Dim PrintType_Id As Integer

    ''' <summary>
    ''' Class-level Dim fields are Private to this form, and each Integer starts at 0 until
    ''' assigned, so a 0 here can mean the id was never set.
    ''' </summary>
    Dim FinancialEntries As Integer
    Dim Shipmenttype_VouchertypeId As Integer
    Dim TransPositive As Integer
    Dim Shipper_VouchertypeId As Integer
    Dim CurrencyVoucherType_Id As Integer

    ''' <summary>
    ''' These follow the same rule: they stay 0 until the form sets them.
    ''' </summary>
    Dim CourierCompany_VoucherTypeId As Integer
    Dim DeliveryStatus_VoucherTypeId As Integer
    Dim GeoDist_VoucherType_Id As Integer
    Dim CityProvince_VouchertypeId As Integer
    Dim Country_VouchertypeId As Integer
    '*****************************************************************************************************************************
    ''2   
    Dim RowPosition As Int64 ' for the use of keeping the row position when a grid datasource is changed.
    ''3
    ''4
    Dim RecordOwner_UserId As Integer
    ''5
    ''6
    ''7
    Public AddorEdit As String
    ''8
    Public Print_SlipLink As String

    'set Database to gloabal to use it in other functions without passing it on each time

#End Region

End Class

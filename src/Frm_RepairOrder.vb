' Declares the controls and shared state of a Windows Forms repair order form. The controls cover
' the customer, the device's parts and accessories, the reported problem and damage, a repairing
' estimate, a repair sourcing grid with add, delete and edit toolbar buttons, and advance, final
' and balance payment boxes. Friend WithEvents lets Handles clauses in the class attach to each
' control's events. The private fields hold voucher type ids, flags, role, record owner and
' navigation state for the class's methods to share.
Imports MySql.Data.MySqlClient
Imports System.Data.Common

Imports DORNEMEX.Cls_Utilities
Imports DORNEMEX.Cls_Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_CustName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SlcMultiCombo_SelectCustomer is typed as slcMultiCombo rather than a System.Windows.Forms
    ''' control, so only that type's members are reachable through this field.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_SelectCustomer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Txt_Hdd As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Ram As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Processor As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Dvd As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Casing As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Battery As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ProductName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Txt_Damage As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Co As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Txt_Problem As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Wifi As System.Windows.Forms.TextBox
    Friend WithEvents Txt_LcdRepairing As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Charger As System.Windows.Forms.TextBox
    Friend WithEvents Txt_LaptopBag As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Scratches As System.Windows.Forms.TextBox
    Friend WithEvents Txt_RepairingEstimate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_RepairingEstimate As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Dt_Dated is a DateTimePicker, so its Value is always a valid DateTime and never free text
    ''' that would need parsing.
    ''' </summary>
    Friend WithEvents Dt_Dated As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_RO_No As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Camera As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel_RepairSourcing As System.Windows.Forms.Panel
    Friend WithEvents Lbl_HeadingRepairSourcing As System.Windows.Forms.Label
    Friend WithEvents Tb_AddDeleteEdit_RepairSourcing As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add_RepairSourcing As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete_RepairSourcing As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit_RepairSourcing As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Grd_RepairSourcing and the three ToolStripButtons on Tb_AddDeleteEdit_RepairSourcing are all
    ''' WithEvents, so their click and grid events can be handled with Handles clauses in this
    ''' class.
    ''' </summary>
    Friend WithEvents Grd_RepairSourcing As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Txt_RepairSourcingTotal is a Label despite its Txt_ prefix, so code that fills it can only
    ''' use Label members such as Text, and the user cannot type into it.
    ''' </summary>
    Friend WithEvents Txt_RepairSourcingTotal As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Txt_PaidAdvance, Txt_Balance and Txt_PaidFinal are TextBoxes whose Text is a String, so any
    ''' arithmetic on them must convert it to a number first and cope with empty or non-numeric
    ''' input.
    ''' </summary>
    Friend WithEvents Txt_PaidAdvance As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_Balance As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Txt_PaidFinal As System.Windows.Forms.TextBox

    'Form Variables
    Public AddorEdit As String

    ''' <summary>
    ''' Repairer_VoucherTypeId is Public, unlike the other voucher type ids below, so code outside
    ''' the form can set or read it.
    ''' </summary>
    Public Repairer_VoucherTypeId As Integer
    ''' <summary>
    ''' These Private Integer settings start at 0 until assigned, so code that reads one before it
    ''' is set gets 0 rather than an error.
    ''' </summary>
    Private Party_VoucherTypeId As Integer
    Private fileattachment_visible As Integer
    ''' <summary>
    ''' ftpServer_address is Nothing until assigned, so calling a String member on it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Private ftpServer_address As String
    Private FinancialEntries As Integer
    Private Repairer_Enabled As Integer
    Private QtyPositive As Integer
    Private Location_VoucherTypeId As Integer
    Private PrintType_Id As Integer
    Private RO_VoucherTypeId As Integer

    Private Role_Id As Integer

    'Navigation
    Private RowPosition As Long

    ''' <summary>
    ''' RecordOwner_UserId and Role_Id are Private, so only code inside Frm_RepairOrder can read or
    ''' change them.
    ''' </summary>
    Private RecordOwner_UserId As Integer

    'For contract

End Class

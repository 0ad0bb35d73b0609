' Declares part of a Windows Forms form class for hotel service transactions. It holds MySQL
' data-access objects, integer voucher-type and visibility settings, a row position, a
' record-owner id and an add-or-edit mode. These members are shared across the rest of the class.
' The remaining fields are controls for entering a booking and for filtering by agent, guest,
' confirmation code, hotel, room type and date ranges.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The command, dataset and adapter are created once per form instance, so every method of the
    ''' class reuses the same objects.
    ''' </summary>
    Dim sqlCmd_trans As New MySqlCommand
    Dim ds_trans As New DataSet
    Dim da_trans As New MySqlDataAdapter
    Dim PrintType_Id As Integer
    ''' <summary>
    ''' Each of these Integers starts at zero, the Visual Basic default, until it is assigned.
    ''' </summary>
    Dim TravelAgent_VoucherTypeId, FinancialEntries, Hotel_VoucherTypeId, RoomType_VouchertypeId,
        TransPositive, Party_VouchertypeId, TravelAgent_visible, Party_Visible, CurrencyVoucherType_Id As Integer
    Dim RowPosition As Long
    Dim RecordOwner_UserId As Integer

    ''' <summary>
    ''' Public and a String, so callers can set the mode before showing the form; it is Nothing
    ''' until set.
    ''' </summary>
    Public AddorEdit As String

    ''' <summary>
    ''' InitializeComponent must run first because it creates the WithEvents controls declared
    ''' below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' Owned components are released only on an explicit Dispose, not when called with
            ' disposing False.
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
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_TravelAgent As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_HotelAmount As System.Windows.Forms.Label
    Friend WithEvents Lbl_HotelAmount As System.Windows.Forms.Label
    Friend WithEvents Txt_HotelDays As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Hotel As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_ConfirmationCode As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_PrintResults As System.Windows.Forms.Button
    Friend WithEvents Dt_CheckinTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_CheckinFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PartyFind As System.Windows.Forms.Label
    Friend WithEvents Lbl_TravelAgentFind As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_TravelAgentFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_GuestFind As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ConfirmationCodeFind As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_HotelFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Cmb_RoomTypeFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Dt_CheckoutTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_CheckoutFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Tb_AutoAddSave As ToolStripButton
    Friend WithEvents Cmd_PrintResults_2 As Button
    Friend WithEvents SlcMultiCombo_RoomType As slcMultiCombo.slcMultiCombo
End Class

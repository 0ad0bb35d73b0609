' Designer-generated partial of a Windows Forms form for transport service transactions, holding
' its controls, disposal logic and form-level state. The constructor builds the controls, and the
' remaining members share the integer settings, the row position, the add-or-edit mode string and
' one MySQL command, adapter and dataset for the transaction table.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents control fields are assigned before any
    ''' other code or event handler touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still releases its handle and child controls
        ' even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True), and only
            ' when the container has been created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Txt_DriverContact As System.Windows.Forms.TextBox
    Friend WithEvents Txt_DriverName As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Vehicle As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Destination As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Dt_PickupDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_PrintResults As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_TravelAgentFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_TravelAgentFind As System.Windows.Forms.Label
    Friend WithEvents Txt_GuestFind As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_DestinationFind As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Txt_VehicleFind As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_DriverFind As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Dt_TransportTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_TransportFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tb_AutoAddSave As System.Windows.Forms.ToolStripButton

    Private PrintType_Id As Integer
    Private Party_VouchertypeId As Integer
    Private TravelAgent_VoucherTypeId As Integer
    Private TravelAgent_visible As Integer
    Private Party_Visible As Integer
    Private FinancialEntries As Integer
    Private TransPositive As Integer
    Private CurrencyVoucherType_Id As Integer
    Private RowPosition As Long
    Private RecordOwner_UserId As Integer
    ''' <summary>
    ''' Public, unlike the other state fields, so code outside the form can set or read the mode.
    ''' </summary>
    Public AddorEdit As String
    'Transaction Table Declartions
    Dim sqlCmd_trans As New MySqlCommand
    Dim ds_trans As New DataSet
    Dim da_trans As New MySqlDataAdapter

End Class

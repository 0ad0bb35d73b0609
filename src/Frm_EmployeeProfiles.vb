' Partial Windows Forms class holding the form's disposal logic, its control fields and its
' per-instance state. Each employee, letterhead, customer type and holiday list area pairs a
' caption label with a multi-select combo inside its own table layout panel. Public visibility,
' caption and voucher-type fields let callers configure the form from outside. Two MySQL command,
' dataset and adapter sets hold database objects for the instance.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_EmployeeProfiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components container throws,
        ' so the base form still releases its resources.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing True), and the
            ' Nothing check covers a form that never created a container.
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
    ''' WithEvents lets Handles clauses in the class bind directly to these controls' events.
    ''' </summary>
    Friend WithEvents Tlp_Employee As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Declared as Label controls, so these display text rather than accept input.
    ''' </summary>
    Friend WithEvents Txt_EmployeeDetail2 As System.Windows.Forms.Label
    Friend WithEvents Txt_EmployeeDetail As System.Windows.Forms.Label
    Friend WithEvents Lbl_Employee As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Employee As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_LetterHead As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_LetterHead As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LetterHead As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_CustomerType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_CustomerType As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CustomerType As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_HolidayList As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_HolidayList As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_HolidayList As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_Emp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Emp As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Emp As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_Allowed As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Allowed As System.Windows.Forms.Label
    Friend WithEvents Tlp_Amount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Cmb_Allowed As System.Windows.Forms.ComboBox

    Private RowPosition As Long
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons work before any mode is
    ''' assigned.
    ''' </summary>
    Dim AddorEdit As String = ""
    Private RecordOwner_UserId As Integer

    ''' <summary>
    ''' A new command, dataset and adapter are created for every form instance when it is
    ''' constructed.
    ''' </summary>
    Dim sqlCmd_saletax As New MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySqlDataAdapter

    Public NavigationBar_Visible As Integer
    Public StartupTab_Name As String

    ''' <summary>
    ''' These public fields hold 0 or Nothing until a caller assigns them.
    ''' </summary>
    Public LetterHeadID_Visible As Integer
    Public LetterHeadID_Caption As String
    Public LetterHead_VoucherTypeId As Integer

    Public CustomerTypeId_Visible As Integer
    Public CustomerTypeId_Caption As String
    Public CustomerType_VoucherTypeId As Integer

    Public HolidayListId_Visible As Integer
    Public HolidayListId_Caption As String
    Public HolidayList_VoucherTypeId As Integer

    Public EmployeeId_Visible As Integer
    Public EmployeeId_Caption As String
    Public Employee_VoucherTypeId As Integer

    Public Allowed_Visible As Integer
    Public Allowed_Caption As String

    Public Amount_visible As Integer
    Public Amount_caption As String

    Dim Cmd_Results As New MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter
    Dim Col As Integer
    Dim Row As Integer
    ''' <summary>
    ''' The drag flag starts False and both start coordinates start at 0 until assigned.
    ''' </summary>
    Dim dragging As Boolean
    Dim beginX As Integer
    Dim beginY As Integer

    ''' <summary>
    ''' InitializeComponent has to run first, because control fields stay Nothing until it creates
    ''' them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class

' Declares a Windows Forms form: its constructor, its Dispose override, the layout panels, labels,
' radio buttons, buttons and tree view it hosts, and form-level MySQL data-access objects and
' selection state. Some of these fields are created with the form, while others hold Nothing until
' they are assigned.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Object
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mime.MediaTypeNames
Imports CrystalDecisions.ReportSource
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ItemsCommission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out every WithEvents control, so it must run before any
    ''' of those fields are read.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose, not from the finalizer,
            ' and components may be Nothing when no designer components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tlp_selectrefreshSelectedRep As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlp_SelectedselectrefreshItem As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Items As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Lbl_SelectedReps As System.Windows.Forms.Label
    Friend WithEvents Lbl_SelectedItems As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Radio_SelectedCust As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_AllCust As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Flp_Cust As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tlp_SelectedselectrefreshCust As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_SelectedCustSelectAll As System.Windows.Forms.Button
    Friend WithEvents Cmd_SelectedCustSelectNone As System.Windows.Forms.Button
    Friend WithEvents Cmd_SelectedRefreshCust As System.Windows.Forms.Button
    Friend WithEvents Lbl_SelectedCust As System.Windows.Forms.Label
    Friend WithEvents Tvw_CustSelected As System.Windows.Forms.TreeView

    Dim RowPosition As Integer
    Public AddorEdit As String
    Dim loading As Boolean
    Dim RefreshAction As Integer

    ''' <summary>
    ''' This command, data set and adapter are built when the form is constructed and live as long
    ''' as the form.
    ''' </summary>
    Dim sqlCmd_ItemsCommission As New MySqlCommand
    Dim ds_ItemsCommission As New DataSet()
    Dim da_ItemsCommission As New MySqlDataAdapter()

    ''' <summary>
    ''' These are declared without New, so they stay Nothing until assigned; using them earlier
    ''' throws NullReferenceException.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter

    Dim sql_Coa1 As MySqlCommand
    Dim Ds_Coa1 As DataSet
    Dim Da_Coa1 As MySqlDataAdapter

    Dim RecordOwner_UserId As Integer

#Region "DECLARATION"
    Dim Vouchertype_id As Integer
    Dim Item_VoucherTypeId As Integer

    Dim ItemCategory_VoucherTypeId As Integer

    Dim Rep_VoucherTypeId As Integer

    Dim Cust_VouchertypeId As Integer

    Dim CustTypeVouchertype_Id As Integer

    Dim ZoneVoucherType_Id As Integer

    ''' <summary>
    ''' The array is Nothing until it is assigned, so reading its Length before then throws.
    ''' </summary>
    Dim SelectedItems() As String
    ''' <summary>
    ''' These are typed Object and start as Nothing.
    ''' </summary>
    Dim SelectedTVWitems As Object = Nothing
    Dim SelectedTVWreps As Object = Nothing
    Dim SelectedTVWcust As Object = Nothing

    Dim DateCase As Integer
#End Region

End Class

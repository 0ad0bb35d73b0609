' Holds the dashboard form's controls and its private working state: panels, labels, combo boxes,
' a picture box and a data grid, plus voucher-type ids, header colours, a date range and readiness
' flags. The constructor builds the controls through InitializeComponent, and Dispose releases the
' designer's component container before handing off to the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml.Serialization


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Panel_DrCrBalance As System.Windows.Forms.Panel
    Friend WithEvents Lbl_AccountDr_DrCrBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_AccountName_DrCrBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_AccountBal_DrCrBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_AccountCr_DrCrBalance As System.Windows.Forms.Label
    Friend WithEvents Flp_Menu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Lbl_PanelHeading_MenuName As System.Windows.Forms.Label
    Friend WithEvents Panel_Menu As System.Windows.Forms.Panel
    Friend WithEvents Lbl_MenuItemName As System.Windows.Forms.Label
    Friend WithEvents Lbl_MenuItemDetail As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Active As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_DataGrid As System.Windows.Forms.Panel
    Friend WithEvents Grd_DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_DataGrid As System.Windows.Forms.Label
    Friend WithEvents Lst_Periods As ComboBox
    Friend WithEvents Label11 As Label

    Dim PartyVouchertype_Id As String
    Dim ItemVoucherType_Id As String
    Dim PrintType_Id As Integer
    Dim CoaVoucherType_Id As Integer
    Dim PanelVoucherType_Id As Integer
    Dim PanelTypeVoucherType_Id As Integer
    Dim PeriodVoucherType_Id As Integer
    Dim LocationVoucherType_Id As Integer
    Dim AddorEditPanel As String
    Dim Header_BG_Color As String
    Dim Header_FG_Color As String
    ''' <summary>
    ''' Each of these three readiness flags starts False when the form is constructed.
    ''' </summary>
    Dim StockBalances2Col_Ready As Boolean = False
    Dim AccountBalances4Col_Ready As Boolean = False
    Dim AccountBalances2Col_Ready As Boolean = False
    Dim Dt_From As String
    Dim Dt_To As String
    ''' <summary>
    ''' Declared without an As clause, so its type is Object.
    ''' </summary>
    Dim Dashboard_Id_To_Remember

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when disposing the components throws.
        Try
            ' The container is disposed only on an explicit Dispose call, since disposing is False
            ' on the finalizer path, and only when it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

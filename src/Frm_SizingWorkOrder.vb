' Partial Windows Forms form class that declares the controls of a sizing work order screen and
' the private state its other members share. WithEvents fields let handlers bind to control events
' through Handles clauses. The constructor runs InitializeComponent first, and Dispose frees the
' components container before the base form releases its own resources.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SizingWorkOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this partial class handle these controls' events with a
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_Folio As System.Windows.Forms.Label
    Friend WithEvents Dt_Dated As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_PartyNameAddressStatus As System.Windows.Forms.Label
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Lbl_ContactPerson As System.Windows.Forms.Label
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SlcMultiCombo_BeamStock As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_SizingLength As System.Windows.Forms.TextBox
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents SlcMultiCombo_BeamStockFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents SlcMultiCombo_YarnStock As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_YarnRequired As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_BeamQty As System.Windows.Forms.TextBox
    Friend WithEvents SlcMultiCombo_YarnStockFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label

    Dim RowPosition As Long
    Dim AddorEdit As String

    ''' <summary>
    ''' These three are created by field initializers, so they exist before the constructor body
    ''' runs and are shared by every method of the form instance.
    ''' </summary>
    Dim sqlCmd_customer As New MySqlCommand
    Dim ds_customer As New DataSet
    Dim da_customer As New MySqlDataAdapter
    ''' <summary>
    ''' A Boolean field starts as False until some code sets it.
    ''' </summary>
    Dim Loading As Boolean


    Dim RecordOwner_UserId As Integer

    Dim YarnCount As Integer

    '--------- OTHER VARIABLE 
    Dim voucherType_Id As Integer
    ''' <summary>
    ''' These Integer ids start at zero until assigned.
    ''' </summary>
    Dim PartyVouchertype_Id As Integer
    Dim YarnInwardVoucherType_Id As Integer
    Dim BeamInwardVoucherType_Id As Integer
    Dim PrintType_Id As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and only when one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

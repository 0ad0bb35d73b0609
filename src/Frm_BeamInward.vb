' Partial class of a Windows Form that declares its toolbar labels, buttons, date pickers, grid
' and multi-select combo controls as WithEvents fields, plus MySQL command, adapter and dataset
' objects and integer ids held by each form instance. The constructor builds the controls, and
' Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_BeamInward
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Txt_StandingCount As ToolStripLabel
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents Txt_StandingAt As ToolStripLabel
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents Cmd_ShowMenu As Button
    Friend WithEvents Lbl_Folio As Label
    Friend WithEvents Dt_Dated As DateTimePicker
    Friend WithEvents Lbl_PartyNameAddressStatus As Label
    Friend WithEvents Cmd_PrintPartyLedger As Button
    Friend WithEvents Lbl_ContactPerson As Label
    Friend WithEvents Tab_Setup As TabPage
    Friend WithEvents Grd_Setup As DataGridView
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents SlcMultiCombo_Beam As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_BeamWidth As TextBox
    Friend WithEvents Dt_From As DateTimePicker
    Friend WithEvents SlcMultiCombo_BeamFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Dt_To As DateTimePicker

    Dim RowPosition As Long
    Private AddorEdit As String
    ''' <summary>
    ''' Created with each form instance, so every open form holds its own command, adapter and
    ''' dataset.
    ''' </summary>
    Dim sqlCmd_customer As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_customer As New DataSet
    Dim da_customer As New MySql.Data.MySqlClient.MySqlDataAdapter

    Dim Loading As Boolean
    Dim RecordOwner_UserId As Integer

    Dim voucherType_Id As Integer
    Dim PartyVouchertype_Id As Integer
    Dim BeamVoucherType_Id As Integer
    Dim PrintType_Id As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components is Nothing if the form has none to release.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

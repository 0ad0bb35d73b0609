' Declares the designer-side members of a Windows Forms window: read-only labels for weight, bag
' and amount totals, two grids, each with its own add, delete and edit toolbar, and editable boxes
' for brokery and freight. Public fields let the code that creates the form configure the instance
' with voucher type ids, a role id and visibility settings, while private fields hold row, owner
' and print state and a MySQL command, dataset and adapter.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleRice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named with a Txt prefix, these totals are Labels, so the user cannot type into them
    ''' and their Text must be set in code.
    ''' </summary>
    Friend WithEvents Txt_BardanaWt As System.Windows.Forms.Label
    ''' <summary>
    ''' A TableLayoutPanel keeps the total labels aligned in rows and columns as the form resizes.
    ''' </summary>
    Friend WithEvents Tlp_Totals As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_GrossWt As System.Windows.Forms.Label
    Friend WithEvents Txt_Bags As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWt_Mnd As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' The heading, toolbar and grid for items sit together in this panel, and the extras have a
    ''' matching set.
    ''' </summary>
    Friend WithEvents Panel_Items As System.Windows.Forms.Panel
    Friend WithEvents Lbl_HeadingItems As System.Windows.Forms.Label
    Friend WithEvents Tb_AddDeleteEdit_Items As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add_Items As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete_Items As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit_Items As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Items As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A FlowLayoutPanel places its child panels one after another and wraps them to the available
    ''' width.
    ''' </summary>
    Friend WithEvents Flp_Detail As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel_Extra As System.Windows.Forms.Panel
    Friend WithEvents Lbl_HeadingExtra As System.Windows.Forms.Label
    Friend WithEvents Tb_AddDeleteEdit_Extra As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add_Extra As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete_Extra As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit_Extra As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Extra As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetAmountItem As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetAmountExtra As System.Windows.Forms.Label
    Friend WithEvents Txt_NetAmount As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the Txt_ labels above, this is a TextBox, so its value arrives as free text and must
    ''' be parsed before use as a number.
    ''' </summary>
    Friend WithEvents Txt_Brokery As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FreightAddLess As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_FreightAmount As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Unassigned, these fields default to 0 or Nothing.
    ''' </summary>
    Public fileattachment_visible As Integer
    Public ftpServer_address As String
    Public FinancialEntries As Integer
    Public Customer_VoucherTypeId As Integer
    Public Article_VoucherTypeId As Integer
    Public Brand_VoucherTypeId As Integer
    Public Location_VoucherTypeId As Integer
    ''' <summary>
    ''' This id is a String, unlike the other voucher type ids, so it needs conversion before any
    ''' numeric comparison.
    ''' </summary>
    Public LinkWith_VoucherTypeId As String
    Public Role_Id As Integer
    Public ExtraServices_Visible As Integer
    Public crop_VoucherTypeId As Integer

    Dim RowPosition As Long
    Dim RecordOwner_UserId As Integer
    Dim PrintType_Id As Integer

    ''' <summary>
    ''' A Public String that starts as Nothing until code assigns it.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' The command, dataset and adapter live at form level, so one instance can be kept between
    ''' calls while the form is open. The dataset and adapter exist from the start; the command is
    ''' made by each refresh.
    ''' </summary>
    Dim sqlCmd_contract As MySql.Data.MySqlClient.MySqlCommand
    Dim ds_contract As New DataSet
    ''' <summary>
    ''' A MySqlDataAdapter made without arguments has no SelectCommand, so one must be assigned
    ''' before Fill.
    ''' </summary>
    Dim da_contract As New MySql.Data.MySqlClient.MySqlDataAdapter

End Class

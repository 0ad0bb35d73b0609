' Declares part of a Windows Forms form: its input controls, its private voucher type ids and
' other state, and a MySQL command, adapter and DataSet kept as fields; this part runs no logic.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Drawing.Graphics
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_PurchaseRice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets this form's methods handle the control's events through Handles
    ''' clauses, and lets other code in the same assembly reach the control.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_ArticleFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWeightMnd As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Txt_Brokery As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

    Dim Party_VoucherTypeId As Integer
    Dim fileattachment_visible As Integer
    Dim ftpServer_address As String
    Dim FinancialEntries As Integer
    Dim RowPosition As Long
    ''' <summary>
    ''' Public, unlike the other state fields here, which Dim makes private, so code outside the
    ''' form can read or set it.
    ''' </summary>
    Public AddorEdit As String
    Dim Article_VoucherTypeId As Integer
    Dim PackingMaterial_VoucherTypeId As Integer
    ''' <summary>
    ''' These five ids are String, while the other voucher type ids are Integer.
    ''' </summary>
    Dim CommissionAgent_VoucherTypeId As String
    Dim LabourContractor_VoucherTypeId As String
    Dim UnloadingContractor_VoucherTypeId As String
    Dim OtherServicesCont_VoucherTypeId As String
    Dim Weighbridge_VoucherTypeId As String
    Dim Crop_VoucherTypeId As Integer
    Dim Location_VoucherTypeId As Integer
    Dim Brand_VoucherTypeId As Integer

    Dim sqlCmd_contract As MySql.Data.MySqlClient.MySqlCommand
    Dim ds_contract As DataSet
    Dim da_contract As MySqlDataAdapter

End Class

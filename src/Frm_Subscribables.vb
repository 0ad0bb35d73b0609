' Designer-managed part of a Windows form holding a results grid, a setup tab, MySQL command,
' adapter and dataset fields, and voucher-type and ledger identifiers; the constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before the
' base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Subscribables
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage

    Dim RowPosition As Long
    Dim AddorEdit As String
    Dim sqlCmd_subscribables As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_subscribables As New DataSet
    Dim da_subscribables As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim Loading As Boolean
    Dim rb_() As Label
    Dim groupbx_ro As GroupBox
    Dim Vouchertype_id As Integer
    Dim CategoryVoucherType_Id As Integer
    Dim ValuationVoucherType_Id As Integer
    Dim LedgerAcc_CoaId As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if releasing the container throws; the
        ' container is released only when disposing is true and it exists.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

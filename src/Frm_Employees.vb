' Declares part of the employee form's state with no behaviour of its own: toolbar buttons and
' grids for the other-details, resignation and attachment tabs, plus plain fields for a row
' position, record owner, navigation bar setting, startup tab, voucher type ids, an FTP server
' address, grid coordinates and drag tracking.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Employees
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls, and assigning a
    ''' different control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Tb_AddExperience As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteExperience As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditExperience As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_OtherHeads As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Resignation As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Attachments As System.Windows.Forms.TabPage
    Friend WithEvents Tb_AddDeleteEditOtherDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddOtherDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteOtherDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditOtherDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_AddDeleteEditResignation As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddResignation As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteResignation As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditResignation As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_AddDeleteDownloadAttachment As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DownloadAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_OtherDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_Resignation As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_Attachment As System.Windows.Forms.DataGridView

    Private RowPosition As Long

    Private RecordOwner_UserId As Integer

    Public NavigationBar_Visible As Integer

    'Tabstrip Controls
    Public StartupTab_Name As String

    ''' <summary>
    ''' These public Integer fields start at 0 until a caller assigns them, so code reading them
    ''' cannot tell an unset value from a real zero.
    ''' </summary>
    Public Gender_VoucherTypeId As Integer

    Public QualificationLevel_VoucherTypeId As Integer
    Public ReasonForLeaving_VoucherTypeId As Integer

    ''' <summary>
    ''' This starts as Nothing until a caller assigns it.
    ''' </summary>
    Public ftpServer_address As String

    'List Query Variables

    Private Col As Integer
    Private Row As Integer

    ''' <summary>
    ''' This starts as False, and beginX and beginY below are both Integer and start at 0.
    ''' </summary>
    Private dragging As Boolean
    Private beginX As Integer, beginY As Integer

End Class

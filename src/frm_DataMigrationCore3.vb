' Declares the designer-managed controls of a data migration form: company and fiscal-year
' pickers, a toolbar, and tabs for items, transactions and customers, each set with a button and
' two grids. The form also owns a MySQL connection aimed at the information_schema database, which
' is created with the form and released in Dispose.
Imports MySql.Data.MySqlClient
Imports iGreenSolutions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Items As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Trans As System.Windows.Forms.TabPage
    Friend WithEvents Grd_ItemsManifestColumns As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_VType_Items As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_Items As System.Windows.Forms.Button
    Friend WithEvents Cmd_Trans As System.Windows.Forms.Button
    Friend WithEvents Grd_VType_Trans As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_TransManifestColumns As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_Cust As System.Windows.Forms.TabPage
    Friend WithEvents Cmd_Cust As System.Windows.Forms.Button
    Friend WithEvents Grd_VType_Cust As System.Windows.Forms.DataGridView
    Friend WithEvents Grd_CustManifestColumns As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Every occurrence of "retailer-basic" in myConnectionString is replaced by
    ''' "information_schema", case-sensitively; if that text is absent, this connection targets the
    ''' same database as myConnectionString.
    ''' </summary>
    Dim conn_infoschema_my As New MySqlConnection(Replace(myConnectionString, "retailer-basic", "information_schema"))

    ''' <summary>
    ''' Field initializers such as the connection above run before this body, so the connection
    ''' object exists, unopened, before any control is built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' Managed objects are released only when disposing is true, meaning an explicit
            ' Dispose or Close rather than finalization.
            If disposing AndAlso conn_infoschema_my IsNot Nothing Then
                conn_infoschema_my.Dispose()
            End If
        Finally
            ' Sitting in Finally, base cleanup still runs if disposing components or the
            ' connection throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

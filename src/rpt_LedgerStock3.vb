' Declares the controls and per-instance settings of a Windows Forms report screen that works
' against a MySQL database, and provides its constructor and disposal logic. The controls are
' created and laid out by InitializeComponent, which the constructor calls first. The remaining
' fields hold captions, visibility flags, default ids and query objects for the rest of the class
' to read and fill. Dispose releases the designer's component container before handing off to the
' base form.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so event handlers in this class can attach to it with a
    ''' Handles clause. Friend scope lets other code in the same assembly reach the control
    ''' directly.
    ''' </summary>
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    Friend WithEvents Dt_ExpiryTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_ExpiryFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Attrib5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Attrib4 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Attrib3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Attrib2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Attrib1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents Txt_Serial As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tab_Source As System.Windows.Forms.TabControl
    Friend WithEvents Tab_SelectItem As System.Windows.Forms.TabPage
    Friend WithEvents Tab_SelectParty As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_WithValue As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_WithValue As System.Windows.Forms.Label
    Friend WithEvents Cmb_WithValue As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Location As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Location As slcMultiCombo.slcMultiCombo
    Friend WithEvents Pic_Location As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_Location_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Location_n As System.Windows.Forms.Label
    Friend WithEvents Txt_Location_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Location_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_Location_n As System.Windows.Forms.PictureBox
    Friend WithEvents Cmd_WA As System.Windows.Forms.Button

    ''' <summary>
    ''' These settings fields are plain Dim fields, so they are private to the class. Until other
    ''' members assign them, they keep their type defaults: Nothing for strings and zero for
    ''' numbers.
    ''' </summary>
    Dim Item_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As Integer
    Dim PrintType1_Id As Integer
    Dim Serialized_Inventory As Integer
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption As String
    Dim Attrib2_Caption As String
    Dim Attrib3_Caption As String
    Dim Attrib4_Caption As String
    ''' <summary>
    ''' Without an As clause, this field is typed Object. It therefore accepts any value assigned to
    ''' it, unlike the String captions beside it.
    ''' </summary>
    Dim Attrib5_Caption
    Dim LocationVoucherType_Id As Integer
    Dim PacksInACarton_Visible As Integer
    Dim LooseInAPack_Visible As Integer
    Dim PrintText1 As String
    Dim PrintText2 As String
    Dim WithValue_Visible As Integer
    Dim WithValue_DefaultId As Integer
    Dim location_visible As Integer
    Dim location_defaultId As Long
    ''' <summary>
    ''' Each triple pairs a command, an adapter and a dataset: the adapter runs the command and
    ''' fills the dataset with the result. Keeping two separate sets lets two query results be held
    ''' at once without one overwriting the other.
    ''' </summary>
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    Dim sql_Coa1 As MySqlCommand
    Dim Ds_Coa1 As DataSet
    Dim Da_Coa1 As MySqlDataAdapter
    ''' <summary>
    ''' The field initializer runs at the start of every constructor call, before
    ''' InitializeComponent. Each new form therefore starts with this value, no matter what an
    ''' earlier instance held.
    ''' </summary>
    Dim SelectedItems As String = ""

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the control fields, because until
    ''' then those fields are still Nothing. Any extra setup belongs after the call.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and other managed objects
            ' must not be touched. components stays Nothing when the designer added nothing that
            ' needs a container, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and disposes the child controls, so
            ' this call must run on every path through the method.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

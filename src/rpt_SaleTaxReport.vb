' Designer-generated partial class for a Windows Forms report form, holding its controls: text
' boxes, labels, a tool strip with close and setup buttons, panels, a setup grid and four
' multi-select combo boxes. It also holds form-level fields for voucher type ids, print type ids
' and captions that the form's methods share. The constructor builds the controls through
' InitializeComponent before any other member can use them, and Dispose releases the component
' container before the base form.
Imports System.Windows.Forms
Imports MyPos
Imports BarcodeLib
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets event handlers attach with Handles clauses, and Friend
    ''' access lets code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Brand As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Brand As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Origin As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Group2 As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Group1 As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Origin As System.Windows.Forms.Label
    Friend WithEvents Lbl_Group2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Group1 As System.Windows.Forms.Label
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Barcode As System.Windows.Forms.Label

    ''' <summary>
    ''' Form-level state is kept as plain fields, so each value lasts for the form's lifetime and
    ''' every method of the class reads the same copy.
    ''' </summary>
    Dim baseTrans_VoucherType_Id As String
    Dim Party_VoucherTypeId As String
    Dim Item_VoucherTypeId As String
    Dim PartyType_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As String
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    Dim PrintType3_Id As Integer
    Dim PrintType4_Id As Integer
    Dim PrintType5_Id As Integer
    Dim PrintType6_Id As Integer
    Dim PrintType7_Id As Integer
    Dim PrintType8_Id As Integer
    Dim location_VoucherTypeId As String
    Dim middleman_VoucherTypeId As String
    Dim rep_VoucherTypeId As String
    Dim zone_VoucherTypeId As String
    Dim Serialized_Inventory As String
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption As String
    Dim Attrib2_Caption As String
    Dim Attrib3_Caption As String
    Dim Attrib4_Caption As String
    Dim Attrib5_Caption
    Dim CustType_Caption As String
    Dim Customer_Caption As String
    Dim ItemType_Caption As String
    Dim Item_Caption As String
    Dim Location_Caption As String
    Dim Rep_Caption As String
    Dim Middleman_Caption As String
    Dim Zone_Caption As String

    Dim BrandVoucherType_Id As String
    Dim OriginVoucherType_Id As String
    Dim Group1VoucherType_Id As String
    Dim Group2VoucherType_Id As String
    Dim Barcode_Caption As String
    Dim DateCase As Integer
    Dim BarcodeActive As Integer

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this generated constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

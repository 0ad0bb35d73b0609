' Declares the controls and form-level state of a Windows Forms form, as one part of a partial
' class whose other parts share every member declared here. The controls are mostly
' TableLayoutPanels, each holding a Label and a TextBox or ComboBox, plus a FlowLayoutPanel, a
' TabControl and an attachment toolbar with a DataGridView. Each control is declared WithEvents,
' so methods elsewhere in the class can bind to its events through Handles clauses. The plain
' fields after the controls start at their type defaults and carry values between the class's
' methods.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Vehicles
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents Flp_List As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_LocationFindFrom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_NameFind As System.Windows.Forms.Label
    Friend WithEvents Txt_Tyres As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NameFind As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Category As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Salutation As System.Windows.Forms.Label
    Friend WithEvents Cmb_Category As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Chassis As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_SecondName As System.Windows.Forms.Label
    Friend WithEvents Txt_Chassis As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Engine As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PersonalEmailAddress As System.Windows.Forms.Label
    Friend WithEvents Txt_Engine As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Engine_Capacity As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PersonalMobilePhone As System.Windows.Forms.Label
    Friend WithEvents Txt_Engine_Capacity As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Cylinders As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_EmergencyContact As System.Windows.Forms.Label
    Friend WithEvents Txt_Cylinders As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Make As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_EmergencyContactRelation As System.Windows.Forms.Label
    Friend WithEvents Txt_Make As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Model As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PermanentAddress As System.Windows.Forms.Label
    Friend WithEvents Txt_Model As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_HorsePower As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_CurrentAddress As System.Windows.Forms.Label
    Friend WithEvents Txt_HorsePower As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Registered_In As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_NTN_No As System.Windows.Forms.Label
    Friend WithEvents Txt_Registered_In As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Loading_Capacity As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OldId As System.Windows.Forms.Label
    Friend WithEvents Txt_Loading_Capacity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The TabControl and the attachments TabPage are separate fields, so code can reach the page
    ''' directly without looking it up through the TabControl's collection of pages.
    ''' </summary>
    Friend WithEvents Tab_Detail As System.Windows.Forms.TabControl
    Friend WithEvents Tlp_Reg_Book_Stat As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Reg_Book_Stat As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Attachments As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The ToolStrip and its three buttons are separate WithEvents fields, so each button's Click
    ''' can be handled on its own.
    ''' </summary>
    Friend WithEvents Tb_AddDeleteDownloadAttachment As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteAttachment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DownloadAttachment As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The attachment grid is declared WithEvents like the other controls, so its events can also
    ''' be handled elsewhere in the class.
    ''' </summary>
    Friend WithEvents Grd_Attachment As System.Windows.Forms.DataGridView
    Friend WithEvents Tlp_Reg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Reg As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ownership_Name As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ownership_Address As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private, and until they are assigned, RowPosition is 0
    ''' and RecordOwner_UserId is 0.
    ''' </summary>
    Dim RowPosition As Long
    Dim RecordOwner_UserId As Integer

    ''' <summary>
    ''' These Public fields can be set by the caller before the form is shown; until then
    ''' NavigationBar_Visible is 0 and StartupTab_Name is Nothing.
    ''' </summary>
    Public NavigationBar_Visible As Integer
    Public StartupTab_Name As String

    ''' <summary>
    ''' This field stays Nothing until something assigns it, so code that reads it must handle the
    ''' unset case.
    ''' </summary>
    Public ftpServer_address As String

    ''' <summary>
    ''' In VB.NET, "Dim Col, Row As Integer" gives both Col and Row the Integer type, and each
    ''' starts at 0.
    ''' </summary>
    Dim Col, Row As Integer
    ''' <summary>
    ''' dragging starts as False, and beginX and beginY are both Integer fields that start at 0.
    ''' </summary>
    Dim dragging As Boolean
    Dim beginX, beginY As Integer
End Class

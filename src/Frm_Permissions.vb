' Declares the controls and a few state fields of a Windows form whose class is Partial, so its
' layout and event code sit in other parts of the same class. Most inputs come in named groups of
' a Tlp_ TableLayoutPanel, a Lbl_ or numbered Label, and a Txt_ TextBox or Cmb_ ComboBox, spread
' over seven TabPage fields of one TabControl. Controls are declared WithEvents, so handlers that
' use a Handles clause follow a control when its field is reassigned.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Permissions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents Txt_employment_working_hours As TextBox
    Friend WithEvents Tlp_employment_place_of_duty As TableLayoutPanel
    Friend WithEvents Lbl_employment_place_of_duty As Label
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents cmb_EmployerType As ComboBox
    Friend WithEvents Cmb_employment_trade_category As ComboBox
    Friend WithEvents Cmb_employment_place_of_duty As ComboBox
    ''' <summary>
    ''' Tb_Print and the five numbered Tb_Print_ menu items are separate WithEvents fields, so each
    ''' item raises its own Click event.
    ''' </summary>
    Friend WithEvents Tb_Print As ToolStripDropDownButton
    Friend WithEvents Tb_Print_1 As ToolStripMenuItem
    Friend WithEvents Tb_Print_2 As ToolStripMenuItem
    Friend WithEvents Tb_Print_3 As ToolStripMenuItem
    Friend WithEvents Tb_Print_4 As ToolStripMenuItem
    Friend WithEvents Tb_Print_5 As ToolStripMenuItem
    Friend WithEvents Tlp_Employer_Country As TableLayoutPanel
    Friend WithEvents Lbl_Employer_Country As Label
    Friend WithEvents Cmb_Employer_Country As ComboBox
    ''' <summary>
    ''' The five demand groups run by skill level from UnSkilled to HighlyQualified, each taking its
    ''' figure in a TextBox.
    ''' </summary>
    Friend WithEvents Tlp_Demand_UnSkilled As TableLayoutPanel
    Friend WithEvents Lbl_Demand_UnSkilled As Label
    Friend WithEvents Txt_Demand_UnSkilled As TextBox
    Friend WithEvents Tlp_Demand_SemiSkilled As TableLayoutPanel
    Friend WithEvents Lbl_Demand_SemiSkilled As Label
    Friend WithEvents Txt_Demand_SemiSkilled As TextBox
    Friend WithEvents Tlp_Demand_Skilled As TableLayoutPanel
    Friend WithEvents Lbl_Demand_Skilled As Label
    Friend WithEvents Txt_Demand_Skilled As TextBox
    Friend WithEvents Tlp_Demand_HighlySkilled As TableLayoutPanel
    Friend WithEvents Lbl_Demand_HighlySkilled As Label
    Friend WithEvents Txt_Demand_HighlySkilled As TextBox
    Friend WithEvents Tlp_Demand_HighlyQualified As TableLayoutPanel
    Friend WithEvents Lbl_Demand_HighlyQualified As Label
    Friend WithEvents Txt_Demand_HighlyQualified As TextBox
    ''' <summary>
    ''' Each benefit has a ComboBox here and a matching TextBox declared further down, so one
    ''' benefit carries both a choice and free text.
    ''' </summary>
    Friend WithEvents Tlp_benefits_accomodation As TableLayoutPanel
    Friend WithEvents Lbl_benefits_accomodation As Label
    Friend WithEvents Cmb_benefits_accomodation As ComboBox
    Friend WithEvents Tlp_benefits_freefood As TableLayoutPanel
    Friend WithEvents Lbl_benefits_freefood As Label
    Friend WithEvents Cmb_benefits_freefood As ComboBox
    Friend WithEvents Tlp_benefits_freeticket As TableLayoutPanel
    Friend WithEvents Lbl_benefits_freeticket As Label
    Friend WithEvents Cmb_benefits_freeticket As ComboBox
    Friend WithEvents Tlp_benefits_freemedical As TableLayoutPanel
    Friend WithEvents Lbl_benefits_freemedical As Label
    Friend WithEvents Cmb_benefits_freemedical As ComboBox
    Friend WithEvents Tlp_benefits_healthinsurance As TableLayoutPanel
    Friend WithEvents Lbl_benefits_healthinsurance As Label
    Friend WithEvents Cmb_benefits_healthinsurance As ComboBox
    Friend WithEvents Tlp_benefits_transportation As TableLayoutPanel
    Friend WithEvents Lbl_benefits_transportation As Label
    Friend WithEvents Cmb_benefits_transportation As ComboBox
    Friend WithEvents Tlp_benefits_others As TableLayoutPanel
    Friend WithEvents Lbl_benefits_others As Label
    Friend WithEvents Cmb_benefits_others As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Flp_2 As FlowLayoutPanel
    Friend WithEvents Flp_3 As FlowLayoutPanel
    Friend WithEvents Flp_4 As FlowLayoutPanel
    Friend WithEvents Flp_5 As FlowLayoutPanel
    Friend WithEvents ULabelX2 As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents ULabelX3 As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents ULabelX4 As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents ULabelX5 As iGreen.Controls.uControls.uLabelX.uLabelX
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so the mixed txt_ and Txt_ prefixes are one naming
    ''' style, and a new field that differs from an existing one only in letter case will not
    ''' compile.
    ''' </summary>
    Friend WithEvents txt_benefits_accomodation As TextBox
    Friend WithEvents Txt_benefits_freeticket As TextBox
    Friend WithEvents txt_benefits_freefood As TextBox
    Friend WithEvents Txt_benefits_freemedical As TextBox
    Friend WithEvents Txt_benefits_healthinsurance As TextBox
    Friend WithEvents txt_benefits_transportation As TextBox
    Friend WithEvents Txt_benefits_others As TextBox
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    ''' <summary>
    ''' Label numbers do not follow question numbers (Q2 uses Label3, Q3 uses Label7), so find a
    ''' question's label through its Tlp_Q group rather than by number.
    ''' </summary>
    Friend WithEvents Tlp_Q1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Cmb_Q1 As ComboBox
    Friend WithEvents Tlp_Q2 As TableLayoutPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents Cmb_Q2 As ComboBox
    Friend WithEvents Tlp_Q3 As TableLayoutPanel
    Friend WithEvents Label7 As Label
    Friend WithEvents Cmb_Q3 As ComboBox
    Friend WithEvents Tlp_Q4 As TableLayoutPanel
    Friend WithEvents Label8 As Label
    Friend WithEvents Cmb_Q4 As ComboBox
    Friend WithEvents Tlp_Q5 As TableLayoutPanel
    Friend WithEvents Label9 As Label
    Friend WithEvents Cmb_Q5 As ComboBox
    Friend WithEvents Tlp_Q6 As TableLayoutPanel
    Friend WithEvents Label11 As Label
    Friend WithEvents Cmb_Q6 As ComboBox
    Friend WithEvents Tlp_Q7 As TableLayoutPanel
    Friend WithEvents Label13 As Label
    Friend WithEvents Cmb_Q7 As ComboBox
    Friend WithEvents Tlp_Q8 As TableLayoutPanel
    Friend WithEvents Label14 As Label
    Friend WithEvents Cmb_Q8 As ComboBox
    Friend WithEvents Tlp_Q9 As TableLayoutPanel
    Friend WithEvents Label16 As Label
    Friend WithEvents Cmb_Q9 As ComboBox
    ''' <summary>
    ''' Both dates are held as plain text in TextBoxes, so any code reading them gets a String and
    ''' must parse it itself.
    ''' </summary>
    Friend WithEvents Txt_DemandDate As TextBox
    Friend WithEvents Txt_PoaDate As TextBox

    ''' <summary>
    ''' Dim at class level declares a Private field; RowPosition starts at 0, and as a Long it can
    ''' hold positions beyond the Integer range.
    ''' </summary>
    Dim RowPosition As Long
    Dim RecordOwner_UserId As Integer


    ''' <summary>
    ''' These Public fields can be read and written by any code holding the form instance; as plain
    ''' fields, setting them runs no code by itself, and StartupTab_Name and ftpServer_address stay
    ''' Nothing until assigned.
    ''' </summary>
    Public NavigationBar_Visible As Int32
    Public StartupTab_Name As String
    Public ftpServer_address As String

    ''' <summary>
    ''' Col and Row are Private Integer fields that start at 0 and keep their values for the life of
    ''' the form instance.
    ''' </summary>
    Dim Col As Integer
    Dim Row As Integer

End Class

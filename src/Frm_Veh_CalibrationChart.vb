' Declares fields for part of a designer-generated Windows Forms partial class: labels, text boxes
' and table-layout panels, plus plain state fields that the rest of the class shares.
Imports MySql.Data.MySqlClient
Imports iGreen.Controls.uControls
Imports System.Drawing.Printing
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Veh_CalibrationChart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the class attach to these controls through
    ''' Handles clauses; each field stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_no_of_spring_leaves_f As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_no_of_spring_leaves_r As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_tyre_pressure_f As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Txt_tyre_pressure_r As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Private and with no initializer, so both start at 0.
    ''' </summary>
    Private RowPosition As Long
    Private RecordOwner_UserId As Integer

    ''' <summary>
    ''' Public, so code outside the form can set these directly; the integers start at 0 and the
    ''' strings at Nothing.
    ''' </summary>
    Public NavigationBar_Visible As Integer
    Public StartupTab_Name As String
    Public ftpServer_address As String
    Public vehicle_vouchertypeid As Integer


#Region " Data Grid ResultView "

    ''' <summary>
    ''' Both start at 0.
    ''' </summary>
    Private Col As Integer
    Private Row As Integer

#End Region

#Region " Drag Controls "
    ''' <summary>
    ''' dragging starts False, and beginX and beginY start at 0.
    ''' </summary>
    Private dragging As Boolean
    Private beginX As Integer
    Private beginY As Integer

#End Region

End Class

' Declares the controls and form-level state for a Windows Forms form that works with MySQL data
' through MySql.Data. The controls include layout panels, labels, combo boxes, text boxes and two
' slcMultiCombo controls. Every control is declared Friend WithEvents, so a handler in any part of
' this partial class can attach to its events with a Handles clause. The plain fields that follow
' hold values and MySQL objects for the life of the form, and all members of the class share them.
Imports MySql.Data.MySqlClient
Imports MySql.Data
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Tender
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Friend WithEvents"

    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Every Txt_ field in this group is a Label, not a TextBox, despite its prefix. The user
    ''' cannot type into these fields, and only code can change their Text.
    ''' </summary>
    Friend WithEvents Txt_EstiFreightPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomValuationPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomDutyPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_SalesTaxPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_ACDpercent As System.Windows.Forms.Label
    Friend WithEvents Txt_RegDutyPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_IncomeTaxPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_AddSalesTaxPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomClearingPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_SuggestedPriceExclGSTPercent As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Txt_CF_Forex_Currency As System.Windows.Forms.Label
    Friend WithEvents Txt_CF_Forex As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Txt_CF_Local_Currency As System.Windows.Forms.Label
    Friend WithEvents Txt_CF_Local As System.Windows.Forms.Label
    ''' <summary>
    ''' Cmb_ForexRate is a plain ComboBox, unlike the slcMultiCombo fields, so it exposes only the
    ''' standard ComboBox members.
    ''' </summary>
    Friend WithEvents Cmb_ForexRate As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Cmb_ContractPriceInclGST As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This Txt_ field is a real TextBox and can be edited, unlike Txt_ContractPriceExclGST further
    ''' down, which is a Label.
    ''' </summary>
    Friend WithEvents Txt_ContractPriceInclGST As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Txt_ContractPriceExclGST_Currency As System.Windows.Forms.Label
    Friend WithEvents Txt_ContractPriceExclGST As System.Windows.Forms.Label
    Friend WithEvents Txt_ContractPriceGST_Currency As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Txt_ContractPriceGST is an editable TextBox, while Txt_ContractPriceGST_Percent beside it is
    ''' a read-only Label.
    ''' </summary>
    Friend WithEvents Txt_ContractPriceGST As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ContractPriceGST_Percent As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both brought-forward fields are editable TextBoxes, and each has a separate currency Label.
    ''' </summary>
    Friend WithEvents txt_ExpenseBroughtForward As System.Windows.Forms.TextBox
    Friend WithEvents txt_ExpenseBroughtForward_Currency As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_FundsReceivedBroughtForward As System.Windows.Forms.TextBox
    Friend WithEvents txt_FundsReceivedBroughtForward_Currency As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Dim at class level makes these fields Private. Numeric fields start at 0, and the String
    ''' starts as Nothing until code assigns a value.
    ''' </summary>
    Dim fileattachment_visible As Integer
    Dim ftpServer_address As String

    'Form Level Variable
    Dim currency_vouchertypeid As Integer
    ''' <summary>
    ''' Both the row position and the account ids are Long, so they can hold values beyond the
    ''' Integer range.
    ''' </summary>
    Dim RowPosition As Long
    Dim LedgerAccHead_CoaId As Long
    Dim GST_CoaId As Long
    Dim Party_VoucherTypeId As Integer

    ''' <summary>
    ''' AddorEdit is Public, so code outside the form can set it. It holds Nothing until something
    ''' assigns it, so any comparison that reads it should expect that case.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' The command, dataset and adapter are kept as form-level fields rather than locals. They stay
    ''' Nothing until assigned and can be shared by every member of the class.
    ''' </summary>
    Private sqlCmd_contract As MySqlCommand
    Private ds_contract As DataSet
    Private da_contract As MySqlDataAdapter
End Class

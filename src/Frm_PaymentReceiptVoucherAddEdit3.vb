' Declares the controls of a Windows Forms payment and receipt voucher dialog, a few private
' fields its other partial parts share, and the disposal of its designer component container. New
' builds the controls through InitializeComponent. SourceForm lets a caller hand in the
' Frm_PaymentReceiptVoucher3 instance the form depends on. Dispose releases the container before
' the base form.
Imports DORNEMEX.Cls_Util
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_PaymentReceiptVoucherAddEdit3
    Inherits System.Windows.Forms.Form
    'This form is dependent of Frm_PaymentReceiptVoucher3 

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents so code in the same assembly can reach it and
    ''' Handles clauses can attach to its events. If a field is assigned a different control, those
    ''' handlers move to the new one.
    ''' </summary>
    Friend WithEvents Txt_VoucherId2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Narration As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_JVId As System.Windows.Forms.Label
    Friend WithEvents Lbl_Coa As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherId21 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_BooksSLC As System.Windows.Forms.Label
    Friend WithEvents Txt_ParentVoucherId2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_ChqDetail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ChqDetail As System.Windows.Forms.Label
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_SearchId As System.Windows.Forms.Label
    Friend WithEvents Txt_SearchId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_SearchName As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Name As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Rep As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Rep As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Balance As System.Windows.Forms.Label
    Friend WithEvents Txt_Balance As System.Windows.Forms.Label
    Friend WithEvents Tmr_BlinkObject As System.Windows.Forms.Timer
    Friend WithEvents Bw_PartyBalance As System.ComponentModel.BackgroundWorker
    Friend WithEvents Lbl_LetterHead As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHead As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ChqDated As System.Windows.Forms.Label
    Friend WithEvents Dt_Cheque As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DepositSlip As System.Windows.Forms.Label
    Friend WithEvents Txt_DepositSlip As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents Txt_TaxValue As System.Windows.Forms.TextBox
    Friend WithEvents Txt_TaxPercent As System.Windows.Forms.TextBox
    Friend WithEvents Txt_AmountAfterTaxDeduction As System.Windows.Forms.Label
    Friend WithEvents Lbl_AmountAfterTaxDeduction As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Books As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Books As System.Windows.Forms.Label
    Friend WithEvents Cmb_Books As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Tag As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Tag As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Tender As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Tender As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' New does not set this public field, so it stays Nothing until a caller assigns it. Any code
    ''' that reads it before then gets Nothing.
    ''' </summary>
    Public SourceForm As Frm_PaymentReceiptVoucher3
    ''' <summary>
    ''' At class level Dim gives these fields Private access, so they are visible only inside this
    ''' class, including its other partial declarations.
    ''' </summary>
    Dim UrduLanguageIndex As Integer
    Dim PrevBalanceInTrans_Visible As Integer
    Dim strCurrency As String = ""
    Dim acceptableKey As Boolean = False
    Dim Pbal As Decimal = 0

    ''' <summary>
    ''' InitializeComponent must run before anything touches the WithEvents fields, because until
    ''' then they hold Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the container
        ' throws, so the form's own resources are released either way.
        Try
            ' The container is tested for Nothing because it may never have been created. Managed
            ' components are released only when disposing is True, meaning an explicit Dispose
            ' call rather than finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

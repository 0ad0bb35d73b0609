' Designer-side partial of an add/edit form for sale tax invoice lines: its Dispose releases the
' designer's component container before the base form, and it declares combo boxes, labels and
' form-level state, with SourceForm as the one public field typed as the invoice list form.
Imports MyBarcode
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports slcMultiCombo.clsMultiComboBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes base disposal run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SlcMultiCombo_ToLocation As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_QtyType As Label
    Friend WithEvents Cmb_QtyType As ComboBox
    Friend WithEvents SlcMultiCombo_ItemHead As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Head As Label

    Dim AddorEdit As String
    Public SourceForm As Frm_SaleTaxInvoice
    ''' <summary>
    ''' Declared without a type, so it holds Object.
    ''' </summary>
    Dim CurrentCost
    Dim RateMin

	Dim Foc_AddQtyDeductValue As Integer
    Dim LineTotalBeforeDiscountMax As Decimal

    Dim dragging As Boolean

    Dim beginX As Integer
    Dim beginY As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Declares part of a Windows form class, holding designer-created controls plus fields for the
' add-or-edit mode, a public reference to a source form, cost and rate values, and discount and
' tax percentages.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SlcMultiCombo_Job2 As slcMultiCombo.slcMultiCombo
    Friend WithEvents CachedDsr_AgingAccounts_DaySegments1 As DORNEMEX.CachedDsr_AgingAccounts_DaySegments
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Dim AddorEdit As String
    Public SourceForm As Frm_SaleTaxInvoice4
    ''' <summary>
    ''' With no As clause or initializer, CurrentCost and RateMin are typed Object, so any
    ''' arithmetic on them is late-bound.
    ''' </summary>
    Dim CurrentCost
    Dim RateMin
    Dim Foc_AddQtyDeductValue As Integer
    Dim LineTotalBeforeDiscountMax As Decimal
    Dim TO_Percent As Decimal
    Dim DistDisc_Percent As Decimal
    Dim SoleDisc_Percent As Decimal
    Dim TaxMethod_Id As Decimal
    Dim Tax2Method_Id As Decimal
End Class

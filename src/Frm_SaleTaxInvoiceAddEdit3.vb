#Region "Imports"
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Ionic.Zip
Imports System.ComponentModel
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Cmb_UnitZakat As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Zakat As System.Windows.Forms.Label

#Region "Local Variables"
    Private AddorEdit As String

    ''' <summary>
    ''' Public, so code outside this form can set or read it. It is Nothing until assigned.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice3

    ''' <summary>
    ''' Declared with no As clause, so this field is Object and any arithmetic on it is resolved
    ''' late, at run time. That only compiles with Option Strict Off. It starts as Nothing, unlike
    ''' the typed fields below, which start at zero or False.
    ''' </summary>
    Private CurrentCost

    ''' <summary>
    ''' Untyped like CurrentCost, so it is also an Object that starts as Nothing.
    ''' </summary>
    Private RateMin

    ''' <summary>
    ''' Integer, so any fractional value assigned here is rounded to a whole number.
    ''' </summary>
    Private Foc_AddQtyDeductValue As Integer

    ''' <summary>
    ''' Decimal, like the percentages, and it stays at zero until assigned.
    ''' </summary>
    Private LineTotalBeforeDiscountMax As Decimal

    ''' <summary>
    ''' Both unit fields are untyped (Object); they start at 1, the factor of the base unit, until
    ''' a unit is chosen.
    ''' </summary>
    Private UnitQtyEqualTo = 1
    Private UnitRateEqualTo = 1

    ''' <summary>
    ''' Decimal keeps percentage math exact in base ten. For example, 2.5 percent of 10.10 gives
    ''' exactly 0.2525, with no binary rounding drift.
    ''' </summary>
    Private TO_Percent As Decimal
    Private DistDisc_Percent As Decimal
    Private SoleDisc_Percent As Decimal

    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Private KeyPressed_Rate As Boolean

    ''' <summary>
    ''' Both ids start at 0 until assigned.
    ''' </summary>
    Private TaxMethod_Id As Integer
    Private QtyIMEI_Id As Integer
#End Region

End Class

' Partial designer form holding a public Frm_SaleTaxInvoice4 reference and two Decimal fields that
' start at 1, and releasing its component container on disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Never assigned here, so it stays Nothing until outside code sets it.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice4
    Dim UnitAgainstQtyEqualTo As Decimal = 1
    Dim UnitQtyEqualTo As Decimal = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

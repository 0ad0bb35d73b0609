' Sets the form's starting field values to 1, 0, False or empty, builds its designer controls on
' construction, and releases its designer components when disposed.
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim UnitQtyEqualTo As Decimal = 1D
    ''' <summary>
    ''' Fields declared without an As clause are typed Object, so these three hold boxed values.
    ''' </summary>
    Dim UnitRateEqualTo = 1.0
    Dim UnitAgainstQtyEqualTo = 1
    Dim UnitDiscEqualTo = 1
    Dim KeyPressed_Rate As Boolean = False
    Dim v_itemId As Long = 0
    Dim v_itemName As String = ""
    Dim QtyIMEI_Id As Integer = 0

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

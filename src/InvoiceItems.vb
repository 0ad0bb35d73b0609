''' <summary>
''' One line of an Invoice sent to the tax authority's fiscal service (filled by
''' Frm_SaleTaxInvoice3.fbr_Invoice_Items from the invoice grid).
''' </summary>
Class InvoiceItems
    Property ItemCode As String
    Property ItemName As String
    Property Quantity As Decimal
    Property PCTCode As String
    Property TaxRate As Decimal
    Property SaleValue As Decimal
    Property TotalAmount As Decimal
    Property TaxCharged As Decimal
    Property Discount As Decimal
    Property FurtherTax As Decimal
    Property InvoiceType As Integer
End Class

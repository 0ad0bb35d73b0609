''' <summary>
''' One point-of-sale invoice with buyer details, totals and line items.
''' </summary>
Class Invoice
    Property InvoiceNumber As String
    Property POSID As Integer
    Property USIN As String
    Property DateTime As Date
    Property BuyerNTN As String
    Property BuyerCNIC As String
    Property BuyerName As String
    Property BuyerPhoneNumber As String
    Property PaymentMode As Integer
    Property TotalSaleValue As Integer
    Property TotalQuantity As Integer
    Property TotalBillAmount As Integer
    Property TotalTaxCharged As Integer
    Property Discount As Integer
    Property FurtherTax As Integer
    Property InvoiceType As Integer
    ''' <summary>
    ''' Without an As clause, Items is typed Object.
    ''' </summary>
    Property Items
End Class

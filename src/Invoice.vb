''' <summary>
''' Holds one invoice's data as plain auto-properties (identifiers, buyer details, payment mode,
''' totals, invoice type and items), with no logic, validation or computed values of its own.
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
    ''' <summary>
    ''' Amounts and quantity use Decimal, which stores base-10 fractions exactly.
    ''' </summary>
    Property TotalSaleValue As Decimal
    Property TotalQuantity As Decimal
    Property TotalBillAmount As Decimal
    Property TotalTaxCharged As Decimal
    Property Discount As Decimal
    Property FurtherTax As Decimal
    Property InvoiceType As Integer
    Property Items
End Class

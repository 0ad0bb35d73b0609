Partial Module Common
    ''' <summary>Qty_type of an invoice line (saletax_d): a charged line or a free-of-charge one.</summary>
    Public Enum DcdQty_Type
        Commercial = 1
        FOC = 2
    End Enum

    ''' <summary>How an item's tax multiplier applies (items.TaxMethod_Id, the order of the item screen's list).</summary>
    Public Enum TaxMethodEnum
        PercentTax = 0
        WeightTax = 1
        CountTax = 2
    End Enum

    ''' <summary>Decimal zero, the starting value of the amounts the invoice lines add up.</summary>
    Public Const Dec0 As Decimal = 0D
End Module

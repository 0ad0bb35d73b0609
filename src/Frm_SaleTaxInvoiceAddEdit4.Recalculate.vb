Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After an item is found by its barcode: the same refresh as picking it from the item list
    ''' (units, rates, taxes).
    ''' </summary>
    Private Sub ReCalculateEverything()
        SlcMultiCombo_Item_AfterSelectEvent()
    End Sub

    ''' <summary>
    ''' Recalculates the line totals from the boxes.
    ''' </summary>
    Private Sub cc()
        Calc_LineTotal()
    End Sub
End Class

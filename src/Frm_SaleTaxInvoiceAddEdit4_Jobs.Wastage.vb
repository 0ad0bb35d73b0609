' Keeps the wastage quantity and wastage percent boxes in step with each other, and keeps the
' total quantity current, for the invoice line selected in the parent form's grid. Each wastage
' handler detaches the other raise and wastage handlers before it writes its partner box, so that
' write cannot fire a handler and loop. It then re-attaches them and recomputes the total. Wastage
' is measured against the line quantity plus the raise quantity. LineQty supplies that line
' quantity to every calculation.
Partial Public Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The line quantity the raise and wastage of this job link are measured against: the
    ''' quantity of the invoice line being edited.
    ''' </summary>
    Private Function LineQty() As Decimal
        With SourceForm.Grd_SaleTax
            ' When the grid has no current cell, Y is -1, so 0 is returned instead of indexing
            ' Rows with -1.
            If .CurrentCellAddress.Y < 0 Then Return 0
            Return MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value)
        End With
    End Function

    Private Sub Txt_WastageQtyEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_WastageQtyEditable.TextChanged
        RemoveHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' The base includes the raise. For example, a line of 200 with a raise of 10 gives 210, so
        ' a wastage of 21 shows as 10 percent. A zero base falls back to 0 so nothing is divided
        ' by zero.
        If (LineQty() + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) <> 0 Then
            Txt_WastagePercentEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_WastageQtyEditable.Text) / (LineQty() + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) * 100)
        Else
            Txt_WastagePercentEditable.Text = 0
        End If
        AddHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        update_TotalQtyEditable()
    End Sub

    Private Sub Txt_WastagePercentEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_WastagePercentEditable.TextChanged
        RemoveHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        ' This is the inverse of the percent formula: 10 percent of 200 + 10 gives 21. Multiplying
        ' needs no zero guard.
        Txt_WastageQtyEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_WastagePercentEditable.Text) * (LineQty() + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) / 100)
        AddHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        update_TotalQtyEditable()
    End Sub

    ''' <summary>
    ''' Total = line quantity + raise - wastage, in the line's quantity unit.
    ''' </summary>
    Private Sub update_TotalQtyEditable()
        ' Continuing the example, 200 + 10 - 21 gives 189.
        Txt_TotalQtyEditable.Text = MyConvertToCurrency(LineQty() + MyConvertToDecimal(Txt_RaiseQtyEditable.Text) - MyConvertToDecimal(Txt_WastageQtyEditable.Text))
        With SourceForm.Grd_SaleTax
            ' The unit label and its unit id Tag are updated only while a grid row is current.
            ' Otherwise they keep their earlier values.
            If .CurrentCellAddress.Y >= 0 Then
                Txt_UnitTotalQtyEditable.Text = .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " Unit").Value
                Txt_UnitTotalQtyEditable.Tag = .Rows(.CurrentCellAddress.Y).Cells("QtyUnit_id").Value
            End If
        End With
    End Sub
End Class

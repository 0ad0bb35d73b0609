' Totals the Qty cells of the visible rows in the recipe detail grid into the quantity-sum text
' box, then formats that total with four decimal places.
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Update_ReceipeDtotal()

        Txt_SumOfQty.Text = 0
        For i = 0 To Grd_ReceipesD.Rows.Count - 1
            ' Hidden rows are left out of the total.
            If Grd_ReceipesD.Rows(i).Visible = True Then Txt_SumOfQty.Text = Txt_SumOfQty.Text + MyConvertToDecimal(Grd_ReceipesD.Rows(i).Cells("Qty").Value)
        Next
        Txt_SumOfQty.Text = MyConvertToCurrency_X(Txt_SumOfQty.Text, 4)
    End Sub
End Class

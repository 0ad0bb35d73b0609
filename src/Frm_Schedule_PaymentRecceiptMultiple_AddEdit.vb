' Several equal instalments at once: a total split over a number of instalments a set number of
' months apart, the last one taking the rounding; added to Frm_Schedule_PaymentReceipt's grid.
Partial Public Class Frm_Schedule_PaymentRecceiptMultiple_AddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form is shown, because Load, the currency query and Save all read it.
    ''' Rows are appended directly to its Grd_Schedule.
    ''' </summary>
    Public SourceForm As Frm_Schedule_PaymentReceipt

    Public Sub New()
        InitializeComponent()
        ' Save only tests for the text "Credit". Any other value is written as a debit.
        Cmb_AmountType.Items.AddRange(New Object() {"Debit", "Credit"})
    End Sub

    Private Sub Frm_Schedule_PaymentRecceiptMultiple_AddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Lbl_Currency.Visible = SourceForm.Currency_Visible = 1
        Cmb_Currency.Visible = SourceForm.Currency_Visible = 1
        ' With no save-and-new button, one Save adds the whole batch and closes the dialog.
        Cmb_SaveNew_Hide()
        Dt_Schedule.Value = Today
        Txt_Description.Text = ""
        ' The currency list is filled first, so ShowComboText can find the default currency in it.
        Cmb_Currency_DropDown(Me, Nothing)
        ShowComboText(Cmb_Currency, SourceForm.CurrencyDefault_Id)
        Cmb_AmountType.Text = "Debit"
        ' The amount still to schedule: the entry's amount less what the grid already holds.
        Txt_Amount.Text = Math.Abs(MyConvertToDecimal(SourceForm.Txt_Difference.Text))
        Txt_Instalments.Text = 1
        Txt_IntervalMonths.Text = 1
    End Sub

    Private Sub Cmb_SaveNew_Hide()
        Cmd_SaveNew.Visible = False
    End Sub

    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and customer_type.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and customer_type.company_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "")
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Total As Decimal = MyConvertToDecimal(Txt_Amount.Text)
        ' CInt rounds a fractional count to the nearest even value on a tie, e.g. 2.5 becomes 2.
        Dim Count As Integer = CInt(MyConvertToDecimal(Txt_Instalments.Text))
        Dim Every As Integer = CInt(MyConvertToDecimal(Txt_IntervalMonths.Text))
        ' If any of the three checks fails, a message is shown and no row is added.
        If Total <= 0 Or Count < 1 Or Every < 1 Then
            MsgBox("Enter the amount, the number of instalments and the months between them", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The share is rounded to cents, e.g. 100 over 3 gives 33.33.
        Dim Each_ As Decimal = Math.Round(Total / Count, 2)
        Dim Grd As DataGridView = SourceForm.Grd_Schedule
        For i As Integer = 1 To Count
            ' The last instalment takes the remainder so the rows sum exactly to Total, e.g. 100 -
            ' 33.33 * 2 = 33.34.
            Dim Amount As Decimal = IIf(i = Count, Total - Each_ * (Count - 1), Each_)
            Grd.Rows.Add()
            Dim Row As DataGridViewRow = Grd.Rows(Grd.Rows.Count - 1)
            ' Instalment i falls (i - 1) * Every months after the chosen date, e.g. Every = 3
            ' gives months 0, 3 and 6. DateAdd clamps to the month's end, so 31 January plus one
            ' month gives the last day of February.
            Row.Cells("Dated").Value = DateAdd(DateInterval.Month, (i - 1) * Every, Dt_Schedule.Value.Date)
            ' Each description ends in "i/Count". Trim removes the leading space when the
            ' description is blank, giving e.g. "1/3".
            Row.Cells("Description").Value = Trim(Txt_Description.Text & " " & i & "/" & Count)
            Row.Cells("Curr_Id").Value = MyConvertToDecimal(Cmb_Currency.SelectedValue)
            Row.Cells("Currency").Value = Cmb_Currency.Text
            Row.Cells("Debit").Value = IIf(Cmb_AmountType.Text = "Credit", 0, Amount)
            Row.Cells("Credit").Value = IIf(Cmb_AmountType.Text = "Credit", Amount, 0)
            ' Id 0 and the Inserted flag mark the row as unsaved, so the edit save path inserts
            ' it.
            Row.Cells("SchTransD_Id").Value = 0
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        Next
        ' The caller recomputes the difference after the dialog closes.
        Me.Close()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub
End Class

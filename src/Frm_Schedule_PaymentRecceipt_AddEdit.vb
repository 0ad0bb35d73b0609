' One instalment of a payment schedule, added to or edited in Frm_Schedule_PaymentReceipt's grid.
Partial Public Class Frm_Schedule_PaymentRecceipt_AddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form is shown. Load, Blank, the currency query and the save all read
    ''' or write its grid.
    ''' </summary>
    Public SourceForm As Frm_Schedule_PaymentReceipt

    Public Sub New()
        InitializeComponent()
        Cmb_AmountType.Items.AddRange(New Object() {"Debit", "Credit"})
    End Sub

    Private Sub Frm_Schedule_PaymentRecceipt_AddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Lbl_Currency.Visible = SourceForm.Currency_Visible = 1
        Cmb_Currency.Visible = SourceForm.Currency_Visible = 1
        ' The mode comes from the caption. "Add" blanks the fields; otherwise the caller has
        ' already filled them from the selected row.
        If InStr(Me.Text, "Add") > 0 Then Blank()
    End Sub

    Private Sub Blank()
        Dim Grd As DataGridView = SourceForm.Grd_Schedule
        ' A new instalment falls a month after the last one.
        Dt_Schedule.Value = If(Grd.Rows.Count > 0, DateAdd(DateInterval.Month, 1, CDate(Grd.Rows(Grd.Rows.Count - 1).Cells("Dated").Value)), Today)
        Txt_Description.Text = ""
        Cmb_Currency_DropDown(Me, Nothing)
        ShowComboText(Cmb_Currency, SourceForm.CurrencyDefault_Id)
        ' The type follows the last grid row: Credit if that row has a credit above zero. An empty
        ' grid or a debit row gives Debit.
        Cmb_AmountType.Text = IIf(Grd.Rows.Count > 0 AndAlso MyConvertToDecimal(Grd.Rows(Grd.Rows.Count - 1).Cells("Credit").Value) > 0, "Credit", "Debit")
        Txt_Amount.Text = 0
        Txt_VoucherId2.Text = 0
    End Sub

    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and customer_type.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and customer_type.company_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "")
    End Sub

    ''' <summary>
    ''' Returns False and leaves the grid unchanged when the amount is not positive, so the callers
    ''' keep the dialog open.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        If MyConvertToDecimal(Txt_Amount.Text) <= 0 Then
            MsgBox("Enter the amount", MsgBoxStyle.Information)
            Return False
        End If
        Dim Grd As DataGridView = SourceForm.Grd_Schedule
        Dim Row As DataGridViewRow
        ' Add appends a fresh row. Edit writes back into the grid's current row, the row edit_JVd
        ' loaded the fields from.
        If InStr(Me.Text, "Add") > 0 Then
            Grd.Rows.Add()
            Row = Grd.Rows(Grd.Rows.Count - 1)
            Row.Cells("SchTransD_Id").Value = 0
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        Else
            Row = Grd.Rows(Grd.CurrentCellAddress.Y)
            ' A row still flagged Inserted keeps that flag, so the save inserts it instead of
            ' updating an id that does not exist. Any other row becomes Edited.
            If Row.Cells("Edit_Status").Value <> Detail_EditStatus.Inserted Then Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
        End If
        Row.Cells("Dated").Value = Dt_Schedule.Value.Date
        Row.Cells("Description").Value = Txt_Description.Text
        Row.Cells("Curr_Id").Value = MyConvertToDecimal(Cmb_Currency.SelectedValue)
        Row.Cells("Currency").Value = Cmb_Currency.Text
        ' The amount goes into one column and the other column gets 0.
        Row.Cells("Debit").Value = IIf(Cmb_AmountType.Text = "Credit", 0, MyConvertToDecimal(Txt_Amount.Text))
        Row.Cells("Credit").Value = IIf(Cmb_AmountType.Text = "Credit", MyConvertToDecimal(Txt_Amount.Text), 0)
        Return True
    End Function

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' The dialog closes only after a successful save.
        If SavetoMasterGrid() Then Me.Close()
    End Sub

    Private Sub Cmd_SaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If Not SavetoMasterGrid() Then Exit Sub
        ' The caption switches to Add, so the next save appends a new row even when the dialog was
        ' opened to edit.
        Me.Text = "Add New " & SourceForm.Text
        Blank()
        ' Focus returns to the date so the next instalment can be typed straight away.
        Dt_Schedule.Focus()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub
End Class

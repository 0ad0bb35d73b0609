' Lets the user add or edit one detail line of the owning subscription form's grid. On load, the
' rate and tax controls are shown according to flags on SourceForm. The boxes are then either
' blanked (title contains "Add") or filled from the grid's current row. Every change to a money
' box recomputes the amount. Saving validates the line, then writes sixteen values back into a new
' or existing grid row, with the row's status kept in the grid's last column. SourceForm must be
' set before the dialog loads, because Load, Blank and the dropdown all read it.
Imports MySql.Data.MySqlClient

' One subscribed service of a subscription, added to or edited in Frm_Subscription's grid
' (columns by position, as that form fills and saves them: id, subscribable, barcode, name,
' billing detail, from, to, qty, rate, disc %, disc value, tax %, tax value, amount, seq, status).
Partial Public Class Frm_SubscriptionAddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the caller before Show; a Nothing value fails on the first access in Load.
    ''' </summary>
    Public SourceForm As Frm_Subscription

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_SubscriptionAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The rate, discount and amount controls show only when RateColumnVisible equals 1; any
        ' other value hides them, and the tax controls follow TaxColumnVisible the same way.
        For Each C As Control In {Lbl_Rate, Txt_Rate, Lbl_DiscPercent, Txt_DiscPercent, Lbl_DiscValue, Txt_DiscValue, Lbl_Amount, Txt_Amount}
            C.Visible = SourceForm.RateColumnVisible = 1
        Next
        For Each C As Control In {Lbl_TaxPercent, Txt_TaxPercent, Lbl_TaxValue, Txt_TaxValue}
            C.Visible = SourceForm.TaxColumnVisible = 1
        Next
        ' The mode comes from the window title: any title containing "Add" starts a blank new
        ' line, any other edits the grid's current row. Cmd_SaveNew switches to add mode by
        ' retitling.
        If InStr(Me.Text, "Add") > 0 Then
            Blank()
        Else
            ' The row under the grid's current cell is read by column position; & "" turns null
            ' cells into empty strings. Cells 2 (barcode) and 13 (amount) are not read, because
            ' the amount is recomputed below.
            With SourceForm.Grd_Subscription.Rows(SourceForm.Grd_Subscription.CurrentCellAddress.Y)
                Txt_SubscriptionDId.Text = .Cells(0).Value & ""
                SlcMultiCombo_Subscribable.MyId = .Cells(1).Value & ""
                SlcMultiCombo_Subscribable.MyText = .Cells(3).Value & ""
                Txt_Detail.Text = .Cells(4).Value & ""
                ' A cell that does not hold a date leaves the picker at its previous value.
                If IsDate(.Cells(5).Value) Then Dt_Starting.Value = .Cells(5).Value
                If IsDate(.Cells(6).Value) Then Dt_Ending.Value = .Cells(6).Value
                Txt_Qty.Text = MyConvertToDecimal(.Cells(7).Value)
                Txt_Rate.Text = MyConvertToDecimal(.Cells(8).Value)
                Txt_DiscPercent.Text = MyConvertToDecimal(.Cells(9).Value)
                Txt_DiscValue.Text = MyConvertToDecimal(.Cells(10).Value)
                Txt_TaxPercent.Text = MyConvertToDecimal(.Cells(11).Value)
                Txt_TaxValue.Text = MyConvertToDecimal(.Cells(12).Value)
                Txt_Seq.Text = .Cells(14).Value & ""
            End With
            ' Nothing has focus during load, so the stored discount and tax values are kept and
            ' only the amount is recalculated from them.
            Update_Amount()
        End If
    End Sub

    Private Sub Blank()
        Txt_SubscriptionDId.Text = 0
        SlcMultiCombo_Subscribable.MyId = ""
        SlcMultiCombo_Subscribable.MyText = ""
        Txt_Detail.Text = ""
        Dt_Starting.Value = Today
        ' A year ahead minus one day, so a line starting on the 10th of a month runs to the 9th of
        ' the same month next year.
        Dt_Ending.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, Today))
        Txt_Qty.Text = 1
        Txt_Rate.Text = 0
        Txt_DiscPercent.Text = 0
        Txt_DiscValue.Text = 0
        Txt_TaxPercent.Text = 0
        Txt_TaxValue.Text = 0
        Txt_Amount.Text = 0
        ' The new line's sequence is the grid's current row count, which numbers it after the rows
        ' already there.
        Txt_Seq.Text = SourceForm.Grd_Subscription.Rows.Count
    End Sub

    ' Active subscribables of the form's item voucher type, with their subscription price.
    Private Sub SlcMultiCombo_Subscribable_Dropdown() Handles SlcMultiCombo_Subscribable.Dropdown
        ' When Item_VoucherTypeId converts to 0 or less, subscribables of every voucher type are
        ' listed; the search text is wrapped in % so any name containing it matches.
        Dim cmd As New MySqlCommand("SELECT subscribable_id as Id, subscribable_name as Name, subscription as Rate FROM subscribables WHERE active=1 and subscribable_name like @search" & IIf(MyConvertToDecimal(SourceForm.Item_VoucherTypeId) > 0, " and vouchertype_id in (" & SourceForm.Item_VoucherTypeId & ")", ""), conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Subscribable.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Subscribable.Table = dt
        SlcMultiCombo_Subscribable.DisplayMember = "Id"
        SlcMultiCombo_Subscribable.ColumnsToDisplay = {"Id", "Name", "Rate"}
    End Sub

    Private Sub SlcMultiCombo_Subscribable_AfterSelectEvent() Handles SlcMultiCombo_Subscribable.AfterSelectEvent
        ' Picking a row overwrites any typed rate with the subscribable's subscription price, and
        ' that change recomputes the amount through TextChanged.
        If SlcMultiCombo_Subscribable.SelectedRow Is Nothing Then Exit Sub
        SlcMultiCombo_Subscribable.MyText = SlcMultiCombo_Subscribable.SelectedRow("Name").ToString
        Txt_Rate.Text = MyConvertToDecimal(SlcMultiCombo_Subscribable.SelectedRow("Rate"))
    End Sub

    Private Sub Update_Amount()
        Dim Gross As Decimal = MyConvertToDecimal(Txt_Qty.Text) * MyConvertToDecimal(Txt_Rate.Text)
        ' Values follow percents only while the percent box has focus; typing a value directly
        ' leaves the percent as it is. Example: qty 2 × rate 50 = gross 100; 10% discount gives
        ' 10; 5% tax on 90 gives 4.5; amount 94.5.
        If Txt_DiscPercent.Focused Then Txt_DiscValue.Text = Math.Round(Gross * MyConvertToDecimal(Txt_DiscPercent.Text) / 100, 2)
        If Txt_TaxPercent.Focused Then Txt_TaxValue.Text = Math.Round((Gross - MyConvertToDecimal(Txt_DiscValue.Text)) * MyConvertToDecimal(Txt_TaxPercent.Text) / 100, 2)
        Txt_Amount.Text = Gross - MyConvertToDecimal(Txt_DiscValue.Text) + MyConvertToDecimal(Txt_TaxValue.Text)
    End Sub

    ''' <summary>
    ''' Writing the discount or tax value fires this handler again. The nested call writes the same
    ''' text, which raises no further TextChanged, so the chain stops.
    ''' </summary>
    Private Sub Amounts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Qty.TextChanged, Txt_Rate.TextChanged, Txt_DiscPercent.TextChanged, Txt_DiscValue.TextChanged, Txt_TaxPercent.TextChanged, Txt_TaxValue.TextChanged
        Update_Amount()
    End Sub

    Private Function SavetoMasterGrid() As Boolean
        If MyConvertToDecimal(SlcMultiCombo_Subscribable.MyId) = 0 Then
            MsgBox("Select the subscribable", MsgBoxStyle.Information)
            Return False
        End If
        ' Only the date parts are compared, so a line may start and end on the same day.
        If Dt_Ending.Value.Date < Dt_Starting.Value.Date Then
            MsgBox("The subscription ends before it starts", MsgBoxStyle.Information)
            Return False
        End If
        ' Recomputed before writing so the stored amount matches the final qty, rate, discount and
        ' tax.
        Update_Amount()
        Dim Grd As DataGridView = SourceForm.Grd_Subscription
        Dim Row As DataGridViewRow
        ' A new line is appended and marked Inserted. An edited line that is still Inserted keeps
        ' that status rather than becoming Edited.
        If InStr(Me.Text, "Add") > 0 Then
            Grd.Rows.Add()
            Row = Grd.Rows(Grd.Rows.Count - 1)
            Row.Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        Else
            Row = Grd.Rows(Grd.CurrentCellAddress.Y)
            If Row.Cells(Grd.ColumnCount - 1).Value <> Detail_EditStatus.Inserted Then Row.Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Edited
        End If
        ' The value order must match the grid's column order. The subscribable id fills both the
        ' id and barcode positions, and the last value writes back the status just chosen.
        Row.SetValues(MyConvertToDecimal(Txt_SubscriptionDId.Text), SlcMultiCombo_Subscribable.MyId, SlcMultiCombo_Subscribable.MyId, SlcMultiCombo_Subscribable.MyText, Txt_Detail.Text,
                      Dt_Starting.Value.Date, Dt_Ending.Value.Date, MyConvertToDecimal(Txt_Qty.Text), MyConvertToDecimal(Txt_Rate.Text), MyConvertToDecimal(Txt_DiscPercent.Text),
                      MyConvertToDecimal(Txt_DiscValue.Text), MyConvertToDecimal(Txt_TaxPercent.Text), MyConvertToDecimal(Txt_TaxValue.Text), MyConvertToCurrency1(MyConvertToDecimal(Txt_Amount.Text)),
                      MyConvertToDecimal(Txt_Seq.Text), Row.Cells(Grd.ColumnCount - 1).Value)
        Return True
    End Function

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        If SavetoMasterGrid() Then Me.Close()
    End Sub

    Private Sub Cmd_SaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If Not SavetoMasterGrid() Then Exit Sub
        ' After a successful save the dialog is retitled into add mode, so the next save appends a
        ' new row instead of overwriting the one just edited.
        Me.Text = "Add New " & SourceForm.Text
        Blank()
        SlcMultiCombo_Subscribable.Focus()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub
End Class

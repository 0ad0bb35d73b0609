' Fills three searchable pickers from the MySQL connection `conn`, and keeps a total-weight box in
' step with three numeric inputs. The two yarn pickers list postable, active items, and the brand
' picker lists postable customer types. Each picker is narrowed to the company and fiscal year
' chosen in `Tb_CmbCompany` and `Tb_CmbFiscalYear`, and to the form's voucher-type ids. The bag,
' packing and cone-weight boxes block unwanted keystrokes. Any change in these boxes calls
' `Calc_TotalWeight`.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports iGreen.Controls.uControls

Imports iGreen.Controls
Partial Public Class Frm_YarnInward
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_YarnCount_Dropdown() Handles SlcMultiCombo_YarnCount.Dropdown
        ' The query needs both ids, so it is skipped until both combos hold numeric selections. If
        ' skipped, the picker keeps whatever table it last had.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT items.item_id as Id,items.item_name as Name FROM items where item_name like @name and ispostable=1 and active=1 and VoucherType_Id=" & YarnVoucherType_Id & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue, conn)
        ' The typed text is wrapped in wildcards, so LIKE matches it anywhere within the item
        ' name, not just at the start.
        cmd.Parameters.AddWithValue("@name", "%" & SlcMultiCombo_YarnCount.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_YarnCount.Table = dt
        ' The picker's text shows the item id, while the dropdown grid lists both id and name.
        SlcMultiCombo_YarnCount.DisplayMember = "Id"
        SlcMultiCombo_YarnCount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Runs the same item query as the yarn-count picker, but reads and fills the find picker.
    ''' </summary>
    Private Sub SlcMultiCombo_YarnFind_Dropdown() Handles SlcMultiCombo_YarnFind.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT items.item_id as Id,items.item_name as Name FROM items where item_name like @name and ispostable=1 and active=1 and VoucherType_Id=" & YarnVoucherType_Id & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue, conn)
        cmd.Parameters.AddWithValue("@name", "%" & SlcMultiCombo_YarnFind.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_YarnFind.Table = dt
        SlcMultiCombo_YarnFind.DisplayMember = "Id"
        SlcMultiCombo_YarnFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    Private Sub Txt_Bags_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Bags.KeyPress
        Dim str As String = "0123456789"
        ' Backspace (character code 8) is let through so digits can be deleted. Any other key
        ' outside the allowed set is swallowed by setting Handled.
        If Asc(e.KeyChar) = 8 Then 'backspace
        ElseIf str.IndexOf(e.KeyChar) = -1 Then : e.Handled = True
        End If
    End Sub

    Private Sub Txt_Bags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Bags.TextChanged
        ' Recalculates on every edit, so the total follows each keystroke.
        Calc_TotalWeight()
    End Sub

    Private Sub Txt_BagPacking_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_BagPacking.KeyPress
        Dim str As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then 'backspace
        ElseIf str.IndexOf(e.KeyChar) = -1 Then : e.Handled = True
        End If
    End Sub

    Private Sub Txt_BagPacking_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_BagPacking.TextChanged
        Calc_TotalWeight()
    End Sub

    Private Sub Txt_ConeWt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_ConeWt.KeyPress
        ' The decimal point is allowed here because cone weight may be fractional.
        Dim str As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
        ElseIf str.IndexOf(e.KeyChar) = -1 Then : e.Handled = True
        End If
    End Sub

    Private Sub Txt_ConeWt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_ConeWt.TextChanged
        Calc_TotalWeight()
    End Sub

    Public Sub Calc_TotalWeight()
        ' `Val` reads each box up to its first non-numeric character and gives 0 for a blank box.
        ' So any empty field makes the total 0, and "1.2.3" counts as 1.2. Example: cone weight
        ' 1.5, packing 20 and bags 4 give 1.5 × 20 × 4 = 120.
        Txt_TotalWeight.Text = Val(Txt_ConeWt.Text) * Val(Txt_BagPacking.Text) * Val(Txt_Bags.Text)
    End Sub

    Private Sub SlcMultiCombo_Party_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub SlcMultiCombo_ZoneFind_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub Lbl_ZoneFind_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_VoucherIdTo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_VoucherIdFrom_TextChanged(sender As Object, e As EventArgs)

    End Sub
    
    Private Sub SlcMultiCombo_BrandFind_Dropdown() Handles SlcMultiCombo_BrandFind.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        ' Reads `customer_type` and filters on `company_id`, unlike the item queries'
        ' `companies_id`. There is no `active` condition, and the brand voucher-type id is used.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id,customer_type.customertype_name as Name FROM customer_type where customertype_name like @name and ispostable=1 and VoucherType_Id=" & BrandVoucherType_Id & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue, conn)
        cmd.Parameters.AddWithValue("@name", "%" & SlcMultiCombo_BrandFind.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_BrandFind.Table = dt
        SlcMultiCombo_BrandFind.DisplayMember = "Id"
        SlcMultiCombo_BrandFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

End Class

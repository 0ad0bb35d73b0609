' Supplies the lookup lists and the grid shortcuts for the sale tax invoice printing form. Each
' finder's Dropdown handler builds a MySQL query scoped to the selected company and fiscal year,
' fills a DataTable, and binds it to the finder with an Id column and a chosen set of visible
' columns. The search text typed into the finder becomes a parameterised LIKE pattern.
' Double-clicking a grid row, or pressing Space on it, copies that row's saletaxm_id into Txt_Id
' and then runs the print button handler.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Web
Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form


    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A double-click in the "Selected" column returns at once, so only the other columns start
        ' a print.
        Select Case Grd_Results.CurrentCellAddress.X
            Case Grd_Results.Columns.Item("Selected").Index
                Exit Sub
            Case Else
                ' CurrentCellAddress is (-1,-1) when the grid has no current cell, so a negative
                ' row index means there is nothing to print.
                If Grd_Results.CurrentCellAddress.Y < 0 Then
                    Exit Sub
                End If
                ' Txt_Id is filled before Tb_Print_Click is called, and the handler receives the
                ' grid's own sender and event args.
                Txt_Id.Text = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("saletaxm_id").Value
                Tb_Print_Click(sender, e)
        End Select
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_ItemFind.Dropdown
        ' Company and fiscal year are joined into the SQL text as bare numbers, so both must be
        ' numeric first. Otherwise the handler returns and the finder keeps whatever Table it had
        ' before.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Item_VoucherTypeId is placed inside the IN (...) list exactly as it stands, so it may
        ' hold one id or a comma-separated list.
        Dim CMD As New MySqlCommand("SELECT item_id as 'Id', item_name as Name, discounted_price AS 'Disc Price' FROM items WHERE  items.companies_id=" & Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like @SearchText order by item_name", conn)
        ' Single quotes are stripped and the text is wrapped in wildcards, so typing o'ring
        ' searches for "%oring%". Empty text gives "%%", which lists every item in scope.
        CMD.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_ItemFind.MyText, "'", "") & "%")
        Dim RecordSet As New DataTable
        Dim Adp As New MySqlDataAdapter
        Adp.SelectCommand = CMD
        Adp.Fill(RecordSet)
        SlcMultiCombo_ItemFind.Table = RecordSet
        SlcMultiCombo_ItemFind.DisplayMember = "id"
        SlcMultiCombo_ItemFind.ColumnsToDisplay = {"Id", "Name", "Disc Price"}
    End Sub

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' When Party_Visible is 1 the finder lists customers. Any other value makes it list
        ' customer types, using the same query as the location finders.
        If Party_Visible = 1 Then
            ' Only active customers are listed. When CustomersLetterheadLink_Enabled is 0 there is
            ' no letterhead filter. Otherwise a non-zero LetterHead_Id fixes the letterhead, and 0
            ' falls back to the one picked in Cmb_LetterHeadFind (none picked: no filter).
            Dim CMD As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.active=1 and customers.vouchertype_id in (" & Party_VoucherTypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @SearchText " & IIf(CustomersLetterheadLink_Enabled = 0, "", IIf(LetterHead_Id = 0, IIf(Not IsNumeric(Cmb_LetterHeadFind.SelectedValue), "", " and customers.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue), " and customers.letterhead_id=" & LetterHead_Id)) & " order by customers.customer_name", conn)
            ' The customer name search follows the same quote-stripping and wildcard rule as the
            ' item finder.
            CMD.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
            Dim RecordSet As New DataTable
            Dim Adp As New MySqlDataAdapter
            Adp.SelectCommand = CMD
            Adp.Fill(RecordSet)
            SlcMultiCombo_CustomerFind.Table = RecordSet
            SlcMultiCombo_CustomerFind.DisplayMember = "id"
            SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type"}
        Else
            ' In this branch the finder holds customer types, so the Id it yields is a
            ' customertype_id rather than a customer_id.
            Dim CMD As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @SearchText order by customer_type.customertype_name", conn)
            CMD.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
            Dim RecordSet As New DataTable
            Dim Adp As New MySqlDataAdapter
            Adp.SelectCommand = CMD
            Adp.Fill(RecordSet)
            SlcMultiCombo_CustomerFind.Table = RecordSet
            SlcMultiCombo_CustomerFind.DisplayMember = "id"
            ' Only two columns come back here, so ColumnsToDisplay must match the Id and Name
            ' aliases in the query.
            SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub

    ''' <summary>
    ''' The query is the same as the From location finder; each finder filters by its own typed text
    ''' and keeps its own Table.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindTo_Dropdown() Handles SlcMultiCombo_LocationFindTo.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim CMD As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @SearchText order by customer_type.customertype_name", conn)
        CMD.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_LocationFindTo.MyText, "'", "") & "%")
        Dim RecordSet As New DataTable
        Dim Adp As New MySqlDataAdapter
        Adp.SelectCommand = CMD
        Adp.Fill(RecordSet)
        SlcMultiCombo_LocationFindTo.Table = RecordSet
        SlcMultiCombo_LocationFindTo.DisplayMember = "id"
        SlcMultiCombo_LocationFindTo.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Mirrors the To finder, reading SlcMultiCombo_LocationFindFrom.MyText for its filter.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindfrom_Dropdown() Handles SlcMultiCombo_LocationFindFrom.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim CMD As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @SearchText order by customer_type.customertype_name", conn)
        CMD.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_LocationFindFrom.MyText, "'", "") & "%")
        Dim RecordSet As New DataTable
        Dim Adp As New MySqlDataAdapter
        Adp.SelectCommand = CMD
        Adp.Fill(RecordSet)
        SlcMultiCombo_LocationFindFrom.Table = RecordSet
        SlcMultiCombo_LocationFindFrom.DisplayMember = "id"
        SlcMultiCombo_LocationFindFrom.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub Cmb_LetterHeadFind_DropDown(sender As Object, e As EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' When LetterHead_Id is non-zero, the list is narrowed to that single letterhead. When it
        ' is 0, every letterhead for the selected company and fiscal year is offered.
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", IIf(LetterHead_Id = 0, " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress

        ' Only Space is acted on. It goes through the double-click path, so the same column and
        ' row checks apply before printing.
        Select Case e.KeyChar

            Case Chr(Keys.Space)
                Grd_Results_DoubleClick(sender, e)

            Case Else
                Exit Sub
        End Select
    End Sub

End Class

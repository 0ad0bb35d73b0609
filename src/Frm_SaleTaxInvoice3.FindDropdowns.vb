' Fills the invoice form's search boxes and dropdown lists from MySQL at the moment each one is
' opened, so every list follows the company and fiscal year currently selected. Each handler here
' except the letterhead and grid-keypress ones first returns unless both of those combos hold
' numeric values. Form-level settings choose what is listed: party visibility and address mode
' pick the customer query, and the voucher-type id fields decide which customer_type rows each box
' or combo shows. The search boxes take a DataTable plus display columns, and their typed text
' becomes a contains-style LIKE parameter; the plain combos go through FillComboBox with a where
' clause. All queries run on the shared conn connection.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        ' The company and year values are joined straight into the SQL, so without numbers in both
        ' the dropdown is left holding whatever table it had before.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' A Party_Visible of 1 lists customers; any other value lists location customer types
        ' instead.
        If Party_Visible = 1 Then
            ' Only address modes 0 and 1 are handled, and any other value leaves the box unfilled.
            If Multidimensional_Address = 0 Then
                ' The search clause is added only when text was typed, so an empty box lists every
                ' active customer. The delivery person type joins the IN list only when it is
                ' nonzero: a party type of 5 and a delivery type of 7 give "in (5,7)", and a
                ' delivery type of 0 gives "in (5)". The letterhead filter applies only when the
                ' link setting is nonzero, and then it follows the letterhead combo's selection, if any.
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & IIf(SlcMultiCombo_CustomerFind.MyText = "", "", " and (Customer_name like @search or customer_cellno like @search or ref like @search)  ") & " and customers.vouchertype_id in (" & Party_VoucherTypeId & IIf(DeliveryPerson_VoucherTypeId = 0, "", "," & DeliveryPerson_VoucherTypeId) & ") " & IIf(CustomersLetterheadLink_Enabled = 0 Or Not IsNumeric(Cmb_LetterHeadFind.SelectedValue), "", " and customers.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue) & " order by customers.customer_name", conn)
                ' The typed text has its apostrophes removed and is wrapped in % on both sides for
                ' a contains match, so "O'Neil" becomes "%ONeil%". When the box is empty the
                ' parameter is still added but the query never refers to it.
                cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
                Dim dt As New DataTable
                Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
                da.SelectCommand = cmd
                da.Fill(dt)
                SlcMultiCombo_CustomerFind.Table = dt
                SlcMultiCombo_CustomerFind.DisplayMember = "id"
                SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}

            ElseIf Multidimensional_Address = 1 Then

                ' Unlike the first branch, this query always applies the name search, where empty
                ' text gives "%%" and so matches any non-null name. It does not filter on active.
                ' The inner join on Building_id leaves out customers with no matching
                ' customer_type row. The letterhead limit comes from the LetterHead_Id field
                ' rather than the combo, and 0 means no limit. Both 'Building' and 'Cust Type'
                ' read the same type name.
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @search and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
                cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
                Dim dt As New DataTable
                Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
                da.SelectCommand = cmd
                da.Fill(dt)
                SlcMultiCombo_CustomerFind.Table = dt
                SlcMultiCombo_CustomerFind.DisplayMember = "id"
                ' Five columns are shown, and 'Cust Type' is left out of the display.
                SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name", "Address", "Building", "Contact"}

            End If
        Else
            ' The IN list holds both the from- and to-location voucher types, so this one box
            ' offers locations for either end.
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & "," & LocationTo_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @search order by customer_type.customertype_name", conn)
            cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
            Dim dt As New DataTable
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)
            SlcMultiCombo_CustomerFind.Table = dt
            SlcMultiCombo_CustomerFind.DisplayMember = "id"
            SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub
 

    ''' <summary>
    ''' The same handler serves SlcMultiCombo2 as well, but whichever control raises it, the search
    ''' text is read from SlcMultiCombo_LocationFindTo and the results go to it.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindTo_Dropdown() Handles SlcMultiCombo_LocationFindTo.Dropdown, SlcMultiCombo2.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Only customer types of the destination voucher type are listed, ordered by name.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & LocationTo_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @search order by customer_type.customertype_name", conn)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_LocationFindTo.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_LocationFindTo.Table = dt
        SlcMultiCombo_LocationFindTo.DisplayMember = "id"
        SlcMultiCombo_LocationFindTo.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    ''' <summary>
    ''' This mirrors the destination handler, using the source voucher type. It also answers
    ''' SlcMultiCombo4 while reading from and filling only SlcMultiCombo_LocationFindFrom.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindfrom_Dropdown() Handles SlcMultiCombo_LocationFindFrom.Dropdown, SlcMultiCombo4.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & ") and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customer_type.customertype_name like @search order by customer_type.customertype_name", conn)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_LocationFindFrom.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_LocationFindFrom.Table = dt
        SlcMultiCombo_LocationFindFrom.DisplayMember = "id"
        SlcMultiCombo_LocationFindFrom.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' The where clause keeps letterheads to the selected company and year, and to the single
        ' letterhead LetterHead_Id when that is nonzero.
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Company.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub

    ''' <summary>
    ''' In the results grid, pressing space does the same as a double-click by passing the key event
    ''' on to that handler, and other keys are left alone.
    ''' </summary>
    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            Case " "
                Grd_Results_DoubleClick(sender, e)

        End Select
    End Sub

    Private Sub Cmb_Middleman_DropDown(sender As Object, e As EventArgs) Handles Cmb_Middleman.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Only postable customer types of the middleman voucher type appear in this combo.
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "")
    End Sub

    Private Sub Cmb_Representative_DropDown(sender As Object, e As EventArgs) Handles Cmb_Representative.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' This is the same filter as the middleman combo, keyed to the representative voucher type
        ' instead.
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Rep_VoucherTypeId, "")
    End Sub
    Private Sub Cmb_Driver_DropDown(sender As Object, e As EventArgs) Handles Cmb_Driver.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' This is the same filter again, keyed to the driver voucher type.
        FillComboBox(Cmb_Driver, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Driver_VoucherTypeId, "")
    End Sub
End Class

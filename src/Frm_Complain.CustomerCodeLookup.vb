' Looks up customers, buildings and zones in the MySQL database for the complaint form, either
' when the user presses Enter in a code box or when a selector's dropdown opens. The customer-code
' handler picks one of two queries by Multidimensional_Address. It fills the customer, contact,
' address, type, letterhead and building fields from the first matching row, or clears them when
' nothing matches, and then refreshes the subscription and receipt display. The find-box handler
' fills only the find selector. Every query is scoped to the fiscal year and company selected in
' Cmb_FiscalYear and Cmb_Company at the moment it runs.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Newtonsoft.Json
Imports HtmlAgilityPack


Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    Private Sub Txt_CustId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustId.KeyPress
        ' Character 13 is the carriage return, so only the Enter key triggers a lookup; every
        ' other key passes through untouched.
        If Asc(e.KeyChar) = 13 Then
            ' A value of 0 reads the single address column and leaves the building empty, while 1
            ' also joins the building. Any other value runs neither query, but the subscription
            ' refresh and refocus below still happen.
            If Multidimensional_Address = 0 Then
                ' Matches on display_id, the code the user types, rather than customer_id.
                ' Party_VoucherTypeId goes inside an IN list, so it may hold several
                ' comma-separated ids. The letterhead filter is added only when LetterHead_Id is
                ' nonzero. The left joins keep customers that have no letterhead or type.
                Dim cmd_find As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & Common.MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), Common.conn)
                Dim da_Find As New MySqlDataAdapter(cmd_find)
                Dim ds_Find As New DataSet
                da_Find.Fill(ds_Find, "customers")
                ' If several customers share the same display code, only the first returned row is
                ' used.
                If ds_Find.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Customer.MyId = ds_Find.Tables(0).Rows(0).Item("id")
                    SlcMultiCombo_Customer.MyText = ds_Find.Tables(0).Rows(0).Item("name")
                    Txt_CustomerCellNo.Text = ds_Find.Tables(0).Rows(0).Item("Contact")
                    Txt_CustomerDetail.Text = ds_Find.Tables(0).Rows(0).Item("Address")
                    ' Cust Type comes through a left join and is DBNull for customers without a
                    ' type, so it is mapped to an empty string.
                    Txt_CustType.Text = IIf(IsDBNull(ds_Find.Tables(0).Rows(0).Item("Cust Type")), "", ds_Find.Tables(0).Rows(0).Item("Cust Type"))
                    Cmb_LetterHead.SelectedValue = ds_Find.Tables(0).Rows(0).Item("Hid")
                    ' Mode 0 has no building concept, so any building left over from an earlier
                    ' lookup is cleared.
                    SlcMultiCombo_Building.MyId = ""
                    SlcMultiCombo_Building.MyText = ""

                    ' The cell-number check runs only when a customer was found.
                    VerifyCellNumberAndAsk(Txt_CustomerCellNo.Text)
                Else
                    SlcMultiCombo_Customer.MyId = ""
                    SlcMultiCombo_Customer.MyText = ""
                    Txt_CustomerCellNo.Text = ""
                    Txt_CustomerDetail.Text = ""
                    Txt_CustType.Text = ""
                    Cmb_LetterHead.SelectedIndex = -1
                    SlcMultiCombo_Building.MyId = ""
                    SlcMultiCombo_Building.MyText = ""
                End If
            ElseIf Multidimensional_Address = 1 Then
                ' Buildings are stored as customer_type rows joined under the alias Buildings.
                ' Because that join is inner, a customer whose building_id has no matching row is
                ' treated as not found, and the fields are cleared. The address is built as
                ' address1, a dash, then the building name; for example, "Flat 4" in "Tower A"
                ' becomes "Flat 4-Tower A".
                Dim cmd_find As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, concat(customers.customer_address1,'-',Buildings.customertype_name) AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid',buildings.customertype_Id as building_id, buildings.customertype_name as building_name FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id inner join customer_type Buildings on customers.building_id=buildings.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & Common.MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), Common.conn)
                Dim da_Find As New MySqlDataAdapter(cmd_find)
                Dim ds_Find As New DataSet
                da_Find.Fill(ds_Find, "customers")
                If ds_Find.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Customer.MyId = ds_Find.Tables(0).Rows(0).Item("id")
                    SlcMultiCombo_Customer.MyText = ds_Find.Tables(0).Rows(0).Item("name")
                    Txt_CustomerCellNo.Text = ds_Find.Tables(0).Rows(0).Item("Contact")
                    Txt_CustomerDetail.Text = ds_Find.Tables(0).Rows(0).Item("Address")
                    Txt_CustType.Text = IIf(IsDBNull(ds_Find.Tables(0).Rows(0).Item("Cust Type")), "", ds_Find.Tables(0).Rows(0).Item("Cust Type"))
                    Cmb_LetterHead.SelectedValue = ds_Find.Tables(0).Rows(0).Item("Hid")
                    ' In this mode the building selector is filled from the same row instead of
                    ' being cleared.
                    SlcMultiCombo_Building.MyId = ds_Find.Tables(0).Rows(0).Item("building_id")
                    SlcMultiCombo_Building.MyText = ds_Find.Tables(0).Rows(0).Item("building_name")
                    VerifyCellNumberAndAsk(Txt_CustomerCellNo.Text)
                Else
                    SlcMultiCombo_Customer.MyId = ""
                    SlcMultiCombo_Customer.MyText = ""
                    Txt_CustomerCellNo.Text = ""
                    Txt_CustomerDetail.Text = ""
                    Txt_CustType.Text = ""
                    Cmb_LetterHead.SelectedIndex = -1
                    SlcMultiCombo_Building.MyId = ""
                    SlcMultiCombo_Building.MyText = ""
                End If
            End If

            ' Runs whether or not a match was found, so the subscription and receipt view follows
            ' the filled or cleared customer selector.
            Show_PartySubscriptionAndReceipt(CInt(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)))
            ' Focus returns to the code box with its text selected, so the next code can be typed
            ' straight over it.
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub
    Private Sub Txt_CustFindId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustFindId.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Matches on the internal customer_id rather than display_id, and only sets the find
            ' selector; the main customer fields are left as they are.
            Dim cmd_find As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_id=" & Common.MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), Common.conn)
            Dim da_Find As New MySqlDataAdapter(cmd_find)
            Dim ds_Find As New DataSet
            da_Find.Fill(ds_Find, "customers")
            If ds_Find.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CustomerFind.MyId = ds_Find.Tables(0).Rows(0).Item("id")
                SlcMultiCombo_CustomerFind.MyText = ds_Find.Tables(0).Rows(0).Item("name")
            Else
                SlcMultiCombo_CustomerFind.MyId = ""
                SlcMultiCombo_CustomerFind.MyText = ""
            End If
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub
    Private Sub makeTableLayoutPanelReadOnly(tblPanel As TableLayoutPanel)
    End Sub
    Private Sub dispose_ROPanel()

    End Sub
    Private Sub SlcMultiCombo_BuildingFind_Dropdown() Handles SlcMultiCombo_BuildingFind.Dropdown
        ' Leaves the dropdown's current table unchanged when either selector does not hold a
        ' numeric value, because both values are concatenated into the SQL below.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Buildings are customer_type rows whose vouchertype_id equals BuildingVoucherType_Id. The
        ' typed name is passed as a parameter rather than concatenated.
        Dim Buildingcmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & BuildingVoucherType_Id & " and (customer_type.customertype_name like @BuildingName)", Common.conn)
        ' Wrapping the text in % makes a contains match; for example, typing "ower" finds "Tower
        ' A". Apostrophes are removed from the typed text first.
        Buildingcmd.Parameters.AddWithValue("@BuildingName", "%" & Replace(SlcMultiCombo_BuildingFind.MyText, "'", "") & "%")
        Dim BuildingTable As New DataTable
        Dim BuildingAdapter As New MySqlDataAdapter
        BuildingAdapter.SelectCommand = Buildingcmd
        BuildingAdapter.Fill(BuildingTable)

        SlcMultiCombo_BuildingFind.Table = BuildingTable
        ' The selector shows the Id column as its text, while the list shows both Id and Name.
        SlcMultiCombo_BuildingFind.DisplayMember = "Id"
        SlcMultiCombo_BuildingFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub SlcMultiCombo_ZoneFind_Dropdown() Handles SlcMultiCombo_ZoneFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Uses the same pattern as the building dropdown, but selects customer_type rows tagged
        ' with ZoneVoucherType_Id.
        Dim Zonecmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @ZoneName)", Common.conn)
        ' The zone name typed so far is matched anywhere in customertype_name, after apostrophes
        ' are stripped.
        Zonecmd.Parameters.AddWithValue("@ZoneName", "%" & Replace(SlcMultiCombo_ZoneFind.MyText, "'", "") & "%")
        Dim ZoneTable As New DataTable
        Dim ZoneAdapter As New MySqlDataAdapter
        ZoneAdapter.SelectCommand = Zonecmd
        ZoneAdapter.Fill(ZoneTable)

        SlcMultiCombo_ZoneFind.Table = ZoneTable
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub Tb_ActionSMS_Click(sender As Object, e As EventArgs) Handles Tb_ActionSMS.Click
        SMSqMultiple()
    End Sub
End Class

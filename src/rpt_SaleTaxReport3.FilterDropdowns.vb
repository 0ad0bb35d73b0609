' Enforces an access check when the sales tax report form is shown, then fills each multi-select
' filter dropdown with lookup rows from MySQL each time the user opens it. The Shown handler asks
' the rights table whether the user named in Connect_to_Application.Txt_Id holds the 'Open' right
' for the voucher type stored in Me.Tag. It disposes the form when no such right exists; otherwise
' it lays the form out inside mdiMain. Every dropdown handler follows the same steps: build a
' query scoped to the selected company and fiscal year, restrict it to a voucher-type id list,
' filter names by the typed text, fill a DataTable and hand it to the control. The shared
' connection conn must already be usable, and a company and fiscal year must be selected before
' any dropdown opens.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once, when the form first appears, so a user without rights never sees a laid-out form.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Me.Tag is spliced into the SQL as a bare number, so it must hold a numeric voucher type
        ' id. The user and access-type ids come from subqueries, and ifnull turns a null right_id
        ' into 0.
        Dim READCMD As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        READCMD.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, and assigning that to an
        ' Integer gives 0. A missing row and a zero right_id therefore both take the denied
        ' branch.
        Dim FRM_RIGHT As Integer = READCMD.ExecuteScalar
        If FRM_RIGHT = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Disposing inside Shown closes the form before any report filter can be used.
            Me.Dispose()
        Else
            Lbl_FormCaption.Text = Me.Text

            ' The button caption follows the current visibility of mdiMain's side panel, and the &
            ' makes Alt+M its keyboard shortcut.
            If mdiMain.TableLayoutPanel1.Visible = True Then
                Cmd_ShowMenu.Text = "Hide &Menu"

            Else
                Cmd_ShowMenu.Text = "Show &Menu"

            End If

            ' When AutoCascadeWindow is 1, all MDI children are cascaded. Any other value pins
            ' this form to the top-left corner and sizes it to the MDI client area less 7 pixels
            ' in each dimension.
            If AutoCascadeWindow = 1 Then
                mdiMain.LayoutMdi(MdiLayout.Cascade)
            Else
                Me.Left = 0
                Me.Top = 0
                Me.Width = mdiMain.DisplayRectangle.Width - 7
                Me.Height = mdiMain.DisplayRectangle.Height - 7
            End If
        End If
    End Sub

    ''' <summary>
    ''' Item lookup for the report filter. It lists postable items of the selected company and
    ''' fiscal year whose voucher type is in Item_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' The LEFT OUTER JOIN keeps items that have no matching category row, with a null
        ' Category. Item_VoucherTypeId goes inside IN (...), so it must be a comma-separated id
        ' list; "3,7" yields in (3,7).
        Dim cmd As New MySqlCommand("SELECT items.item_id AS Id, items.item_name AS Name,customer_type.customertype_name as Category FROM items LEFT OUTER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id WHERE items.ispostable=1 and items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_name like @search", conn)
        ' The typed text is wrapped in wildcards, so "ab" matches any name containing "ab". Empty
        ' text gives "%%", which matches every non-null name.
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Item.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        ' Fill opens the connection if needed and runs the query on every dropdown. The list
        ' therefore reflects the latest typed text and the current company and year.
        da.Fill(ds)
        ' A new DataTable replaces the control's table each time, so no rows carry over from an
        ' earlier search.
        SlcMultiCombo_Item.Table = ds
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Category"}
    End Sub

    ''' <summary>
    ''' Item types live in customer_type, like most lookups here. Only the voucher-type list
    ''' (ItemType_VoucherTypeId) sets them apart.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemType_Dropdown() Handles SlcMultiCombo_ItemType.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id In (" & ItemType_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_ItemType.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_ItemType.Table = ds
        SlcMultiCombo_ItemType.DisplayMember = "id"
        SlcMultiCombo_ItemType.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Party (customer) types: postable customer_type rows whose voucher type is in
    ''' PartyType_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_CustType_Dropdown() Handles SlcMultiCombo_CustType.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & PartyType_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_CustType.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_CustType.Table = ds
        SlcMultiCombo_CustType.DisplayMember = "id"
        SlcMultiCombo_CustType.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Brand lookup over customer_type, limited by BrandVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Brand_Dropdown() Handles SlcMultiCombo_Brand.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & BrandVoucherType_Id & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Brand.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Brand.Table = ds
        SlcMultiCombo_Brand.DisplayMember = "id"
        SlcMultiCombo_Brand.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Reads from customers, not customer_type. Unlike the type lookups it applies no ispostable
    ''' filter, and it is the only dropdown here sorted by name.
    ''' </summary>
    Private Sub SlcMultiCombo_BrandCust_Dropdown() Handles SlcMultiCombo_BrandCust.Dropdown
        Dim cmd As New MySqlCommand("SELECT customer_id as 'Id', customer_name as Name FROM customers WHERE vouchertype_id in (" & BrandcustVoucherType_Id & ") and customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_name like @search order by customer_name", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_BrandCust.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_BrandCust.Table = ds
        SlcMultiCombo_BrandCust.DisplayMember = "id"
        SlcMultiCombo_BrandCust.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Origin lookup over customer_type, limited by OriginVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Origin_Dropdown() Handles SlcMultiCombo_Origin.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & OriginVoucherType_Id & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Origin.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Origin.Table = ds
        SlcMultiCombo_Origin.DisplayMember = "id"
        SlcMultiCombo_Origin.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' First grouping lookup, limited by Group1VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group1_Dropdown() Handles SlcMultiCombo_Group1.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Group1VoucherType_Id & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Group1.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Group1.Table = ds
        SlcMultiCombo_Group1.DisplayMember = "id"
        SlcMultiCombo_Group1.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Second grouping lookup, limited by Group2VoucherType_Id. Its query is otherwise the same as
    ''' Group1's.
    ''' </summary>
    Private Sub SlcMultiCombo_Group2_Dropdown() Handles SlcMultiCombo_Group2.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Group2VoucherType_Id & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Group2.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Group2.Table = ds
        SlcMultiCombo_Group2.DisplayMember = "id"
        SlcMultiCombo_Group2.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Customer lookup with contact details, letterhead and customer type, limited by
    ''' Party_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Both joins are LEFT OUTER, so customers without a letterhead or a type still appear,
        ' with nulls in Head or Cust Type. Hid exposes the raw LetterHead_id next to the
        ' letterhead name.
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.Customer_name like @search and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Customer.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Customer.Table = ds
        SlcMultiCombo_Customer.DisplayMember = "id"
        ' The column order given here sets the display order, putting Head before Cust Type, the
        ' reverse of the SELECT order.
        SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ''' <summary>
    ''' Source location lookup, limited by location_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & location_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Location.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Location.Table = ds
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Destination location lookup. It uses a separate list, LocationTo_VoucherTypeId, so source
    ''' and destination can offer different locations.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationTo_Dropdown() Handles SlcMultiCombo_LocationTo.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationTo_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_LocationTo.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_LocationTo.Table = ds
        SlcMultiCombo_LocationTo.DisplayMember = "id"
        SlcMultiCombo_LocationTo.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Representative lookup: postable customer_type rows in rep_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Representative_Dropdown() Handles SlcMultiCombo_Representative.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Representative.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_Representative.Table = ds
        SlcMultiCombo_Representative.DisplayMember = "id"
        SlcMultiCombo_Representative.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Uses the same rep_VoucherTypeId list as the representative lookup, but the filter is
    ''' ispostable=0. It therefore lists exactly the rows that the representative dropdown leaves
    ''' out.
    ''' </summary>
    Private Sub SlcMultiCombo_RepHead_Dropdown() Handles SlcMultiCombo_RepHead.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=0 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_RepHead.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)
        SlcMultiCombo_RepHead.Table = ds
        SlcMultiCombo_RepHead.DisplayMember = "id"
        SlcMultiCombo_RepHead.ColumnsToDisplay = {"Id", "Name"}
    End Sub
End Class

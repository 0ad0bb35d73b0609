' Checks the user's 'Open' right for this form when it is first shown, then fits the form into the
' MDI parent. It also fills each filter picker from MySQL every time that picker's list opens.
' Every picker handler follows one pattern. It builds a SELECT limited to the company and fiscal
' year currently selected and to a voucher-type id list held outside this class. It binds the
' picker's typed text as a substring LIKE parameter, fills a new DataTable through the shared
' connection conn, and passes the table and its visible columns to the picker. Because a list is
' queried again on each open, a change to the company or fiscal year combos takes effect the next
' time a picker opens.
Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the Shown event, which a form raises once. The rights check therefore happens before
    ''' the user can interact, and the layout steps run only after it passes.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim cmdRights As MySql.Data.MySqlClient.MySqlCommand
        ' The voucher type id comes from Me.Tag and is placed directly in the text, so Tag must
        ' hold a numeric id. The user id is looked up by the login name, and the access type is
        ' looked up by the name 'Open'.
        cmdRights = New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                                                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmdRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and CInt(Nothing) is 0. ifnull
        ' turns a null right_id into 0. A missing row, a null id and a zero id therefore all
        ' refuse access. If several rows match, only the first row's value is tested.
        If CInt(cmdRights.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub right after Dispose keeps the caption and layout code below from touching a
            ' disposed form.
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        ' The button caption follows the current visibility of the parent's menu panel, and "&M"
        ' makes Alt+M its access key.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' A value of 1 cascades every MDI child. Any other value pins this form to the top-left
        ' corner and sizes it to the parent's display rectangle less 7 pixels each way, so a
        ' 1024x700 area gives a 1017x693 form.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub
    ''' <summary>
    ''' Lists postable items with the category name taken from customer_type through
    ''' itemscategory_id. The LEFT OUTER JOIN keeps items with no matching category, and their
    ''' Category cell is then null.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        ' Item_VoucherTypeId is spliced inside "in (...)", so it can hold a comma-separated list:
        ' "4,9" gives "in (4,9)". It must hold at least one id for the statement to parse. Both
        ' combos also need a selected value.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT items.item_id AS Id, items.item_name AS Name,customer_type.customertype_name as Category " & _
                                                           "FROM items LEFT OUTER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id " & _
                                                           "WHERE items.ispostable=1 and items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_name like CONCAT('%', @search, '%')", conn)
        ' The typed text is bound as a parameter and wrapped in % on both sides, so typing "ten"
        ' matches any name that contains "ten" anywhere.
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Item.MyText)

        ' A new table is built on every open and replaces the picker's previous rows, so nothing
        ' from an earlier search remains.
        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Item.Table = dts
        ' "id" names the Id alias from the SELECT.
        SlcMultiCombo_Item.DisplayMember = "id"
        ' These strings must match the AS aliases in the query. Renaming an alias there means
        ' changing it here too.
        SlcMultiCombo_Item.ColumnsToDisplay = ({"Id", "Name", "Category"})
    End Sub
    ''' <summary>
    ''' Reads customer_type rows that are postable, for the voucher types in ItemType_VoucherTypeId.
    ''' The query differs from the other customer_type pickers only in that list.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemType_Dropdown() Handles SlcMultiCombo_ItemType.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id In (" & ItemType_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_ItemType.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_ItemType.Table = dts
        SlcMultiCombo_ItemType.DisplayMember = "id"
        SlcMultiCombo_ItemType.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by PartyType_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_CustType_Dropdown() Handles SlcMultiCombo_CustType.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & PartyType_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_CustType.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_CustType.Table = dts
        SlcMultiCombo_CustType.DisplayMember = "id"
        SlcMultiCombo_CustType.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by BrandVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Brand_Dropdown() Handles SlcMultiCombo_Brand.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                   "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & BrandVoucherType_Id & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Brand.MyText)


        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Brand.Table = dts
        SlcMultiCombo_Brand.DisplayMember = "id"
        SlcMultiCombo_Brand.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Reads the customers table rather than customer_type. It has no ispostable filter and is the
    ''' only picker whose rows are sorted by name. The other queries have no ORDER BY, so their row
    ''' order is left to the server.
    ''' </summary>
    Private Sub SlcMultiCombo_BrandCust_Dropdown() Handles SlcMultiCombo_BrandCust.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_id as 'Id', customer_name as Name FROM customers " & _
                                 "WHERE vouchertype_id in (" & BrandcustVoucherType_Id & ") and customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_name like CONCAT('%', @search, '%') order by customer_name", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_BrandCust.MyText)


        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_BrandCust.Table = dts
        SlcMultiCombo_BrandCust.DisplayMember = "id"
        SlcMultiCombo_BrandCust.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by OriginVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Origin_Dropdown() Handles SlcMultiCombo_Origin.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & OriginVoucherType_Id & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Origin.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Origin.Table = dts
        SlcMultiCombo_Origin.DisplayMember = "id"
        SlcMultiCombo_Origin.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by Group1VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group1_Dropdown() Handles SlcMultiCombo_Group1.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Group1VoucherType_Id & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Group1.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Group1.Table = dts
        SlcMultiCombo_Group1.DisplayMember = "id"
        SlcMultiCombo_Group1.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by Group2VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group2_Dropdown() Handles SlcMultiCombo_Group2.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Group2VoucherType_Id & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Group2.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Group2.Table = dts
        SlcMultiCombo_Group2.DisplayMember = "id"
        SlcMultiCombo_Group2.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Lists customers for the voucher types in Party_VoucherTypeId together with contact, address,
    ''' type name and letterhead. Both joins are LEFT OUTER, so a customer with no letterhead or no
    ''' type still appears with nulls in Head, Hid or Cust Type.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        ' The aliases 'Cust Type' and 'Head' contain a space or clash with plain words, so they
        ' are quoted. ColumnsToDisplay must use exactly these strings.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, " & _
                                                           "customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                                           "FROM            customers LEFT OUTER JOIN " & _
                                                           "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN " & _
                                                       "customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                                           "WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.Customer_name like CONCAT('%', @search, '%') and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Customer.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Customer.Table = dts
        SlcMultiCombo_Customer.DisplayMember = "id"
        ' The display order puts Head before Cust Type, which differs from the SELECT order. The
        ' visible order is set here and not by the query.
        SlcMultiCombo_Customer.ColumnsToDisplay = ({"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by location_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & location_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Location.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Location.Table = dts
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Same customer_type lookup, scoped by LocationTo_VoucherTypeId. This lets the destination
    ''' picker draw on a different set of voucher types than the origin location picker.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationTo_Dropdown() Handles SlcMultiCombo_LocationTo.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationTo_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_LocationTo.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_LocationTo.Table = dts
        SlcMultiCombo_LocationTo.DisplayMember = "id"
        SlcMultiCombo_LocationTo.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Shares rep_VoucherTypeId with the RepHead picker below and takes the postable rows
    ''' (ispostable=1).
    ''' </summary>
    Private Sub SlcMultiCombo_Representative_Dropdown() Handles SlcMultiCombo_Representative.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_Representative.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_Representative.Table = dts
        SlcMultiCombo_Representative.DisplayMember = "id"
        SlcMultiCombo_Representative.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
    ''' <summary>
    ''' Uses the same voucher types as the Representative picker, but the filter is ispostable=0.
    ''' The two pickers therefore split one set of customer_type rows between them.
    ''' </summary>
    Private Sub SlcMultiCombo_RepHead_Dropdown() Handles SlcMultiCombo_RepHead.Dropdown
        Dim sqladp As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dts As DataTable
        ' The only query here that filters on ispostable=0. Changing it to 1 would make this
        ' picker show the same rows as the Representative picker.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " & _
                                                           "WHERE  customer_type.ispostable=0 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like CONCAT('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", SlcMultiCombo_RepHead.MyText)

        dts = New DataTable
        sqladp = New MySql.Data.MySqlClient.MySqlDataAdapter
        sqladp.SelectCommand = cmd
        sqladp.Fill(dts)
        SlcMultiCombo_RepHead.Table = dts
        SlcMultiCombo_RepHead.DisplayMember = "id"
        SlcMultiCombo_RepHead.ColumnsToDisplay = ({"Id", "Name"})
    End Sub
End Class

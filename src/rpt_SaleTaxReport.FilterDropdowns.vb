' Gates a report form on a user access check and fills its multi-column lookup dropdowns from
' MySQL. On Shown, the form is disposed unless the current user holds the 'Open' right for the
' voucher type in the form's Tag; otherwise the caption, menu button text and window size are set.
' Each Dropdown handler reruns its query on the shared conn every time it opens. The query is
' filtered by the selected company and fiscal year, a voucher type value spliced into the SQL, and
' the typed text, and the handler then gives its control a new DataTable. Most lookups read
' customer_type and differ only by voucher type.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when this form first appears. The access check comes before any caption or layout work,
    ''' so a denied user gets only the message.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim cmd As MySqlCommand

        ' The query yields the user's right_id for this voucher type under the 'Open' access type.
        ' ifnull turns a null right_id into 0, and subqueries resolve the user and the access type
        ' by name.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        ' Tag must carry the voucher type id before the form is shown, because that id is matched
        ' against rights.module_id.
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' The user name is read from the text box on the Connect_to_Application form, so that form
        ' must still hold the logged-in name.
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' ExecuteScalar needs conn already open. With no matching row it returns Nothing, which
        ' the implicit conversion to Integer turns into 0, so a missing right and a zero right_id
        ' both deny access.
        Dim flag As Integer = cmd.ExecuteScalar
        If flag = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub right after Dispose keeps the remaining lines from touching the disposed
            ' form's controls.
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text

        ' The button text mirrors whether the MDI parent's menu panel is currently shown; the &
        ' makes Alt+M its shortcut.
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' When AutoCascadeWindow is 1, the MDI parent cascades all its children. Otherwise this
        ' form is pinned to the top-left and sized to the parent's display area less 7 pixels each
        ' way, so a 1200 by 800 area gives a 1193 by 793 form.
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
    ''' Item lookup: lists active items of the selected company and fiscal year with their category
    ''' name. The LEFT OUTER JOIN keeps items whose category id has no customer_type row, showing an
    ''' empty Category.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Item_VoucherTypeId is placed as text inside IN (...), so it may hold a comma-separated
        ' list such as 4,7. Unlike the company, year and search values, it is not passed as a
        ' parameter.
        Dim cmd As New MySqlCommand("SELECT items.item_id AS Id, items.item_name AS Name,customer_type.customertype_name as Category FROM items LEFT OUTER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id WHERE items.active=1 and items.companies_id=@company_id and items.fiscalyear_id=@fiscalyear_id and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' The typed text is wrapped in % for a contains
        ' match. Empty text gives "%%", which lists every row that passes the other filters.
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Item.MyText & "%")
        ' Fill opens conn if it is closed, restores its prior state afterwards, and loads every
        ' matching row into dt.
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        ' A fresh DataTable is assigned on every dropdown, so a change of company, fiscal year or
        ' typed text shows up the next time the list opens.
        SlcMultiCombo_Item.Table = dt
        SlcMultiCombo_Item.DisplayMember = "id"
        ' ColumnsToDisplay chooses which result columns the control shows and in what order; the
        ' names are the SQL aliases above.
        SlcMultiCombo_Item.ColumnsToDisplay = New String() {"Id", "Name", "Category"}
    End Sub

    ''' <summary>
    ''' Item type lookup uses the same customer_type query shape as the lookups below.
    ''' ItemType_VoucherTypeId is joined with "=", so it must be a single id, while Location,
    ''' Representative, Middleman and Zone use IN lists.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemType_Dropdown() Handles SlcMultiCombo_ItemType.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & ItemType_VoucherTypeId & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_ItemType.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_ItemType.Table = dt
        SlcMultiCombo_ItemType.DisplayMember = "id"
        SlcMultiCombo_ItemType.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Customer type lookup: customer_type rows whose vouchertype_id equals
    ''' PartyType_VoucherTypeId, with the same company, year and text filters.
    ''' </summary>
    Private Sub SlcMultiCombo_CustType_Dropdown() Handles SlcMultiCombo_CustType.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & PartyType_VoucherTypeId & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_CustType.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_CustType.Table = dt
        SlcMultiCombo_CustType.DisplayMember = "id"
        SlcMultiCombo_CustType.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Brand lookup: customer_type rows for BrandVoucherType_Id, filtered and shaped exactly like
    ''' the item type lookup.
    ''' </summary>
    Private Sub SlcMultiCombo_Brand_Dropdown() Handles SlcMultiCombo_Brand.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & BrandVoucherType_Id & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Brand.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Brand.Table = dt
        SlcMultiCombo_Brand.DisplayMember = "id"
        SlcMultiCombo_Brand.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Origin lookup: customer_type rows for OriginVoucherType_Id, again a single id compared with
    ''' "=".
    ''' </summary>
    Private Sub SlcMultiCombo_Origin_Dropdown() Handles SlcMultiCombo_Origin.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & OriginVoucherType_Id & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Origin.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Origin.Table = dt
        SlcMultiCombo_Origin.DisplayMember = "id"
        SlcMultiCombo_Origin.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Group1 lookup: customer_type rows for Group1VoucherType_Id; Group2 below differs only by its
    ''' voucher type value.
    ''' </summary>
    Private Sub SlcMultiCombo_Group1_Dropdown() Handles SlcMultiCombo_Group1.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & Group1VoucherType_Id & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Group1.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Group1.Table = dt
        SlcMultiCombo_Group1.DisplayMember = "id"
        SlcMultiCombo_Group1.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Group2 lookup: customer_type rows for Group2VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group2_Dropdown() Handles SlcMultiCombo_Group2.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id=" & Group2VoucherType_Id & " and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Group2.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Group2.Table = dt
        SlcMultiCombo_Group2.DisplayMember = "id"
        SlcMultiCombo_Group2.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Customer lookup: lists parties of the chosen company and fiscal year whose voucher type is
    ''' in Party_VoucherTypeId, with contact, address, type name and letterhead. Both joins are LEFT
    ''' OUTER, so customers lacking a letterhead or type still appear with empty values.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' IIf appends the letterhead condition only when Cmb_LetterHeads has a selection; with
        ' SelectedIndex -1, customers under every letterhead are listed. Both IIf branches are
        ' plain strings, so evaluating both has no side effect.
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.companies_id=@company_id" & " " & _
                                    " and customers.fiscalyear_id=@fiscalyear_id" & " " & _
                                    " and customers.Customer_name like @search" & " " & _
                                                   " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & _
 IIf(Cmb_LetterHeads.SelectedIndex = -1, "", " and customers.letterhead_id = @letterhead_id"), conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Customer.MyText & "%")
        ' This test must match the IIf above, so that @letterhead_id is added exactly when the SQL
        ' names it.
        If Cmb_LetterHeads.SelectedIndex <> -1 Then
            cmd.Parameters.AddWithValue("@letterhead_id", Cmb_LetterHeads.SelectedValue)
        End If
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Customer.Table = dt
        SlcMultiCombo_Customer.DisplayMember = "id"
        ' Head is shown before Cust Type, reversing their SELECT order, and Hid exposes the raw
        ' letterhead id next to its name.
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub
    ''' <summary>
    ''' Location lookup: location_VoucherTypeId goes inside IN (...), so it may list several voucher
    ''' types; for example, 3,9 gives rows of either type.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & location_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Location.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Location.Table = dt
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Representative lookup: the same IN-list form, driven by rep_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Representative_Dropdown() Handles SlcMultiCombo_Representative.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Representative.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Representative.Table = dt
        SlcMultiCombo_Representative.DisplayMember = "id"
        SlcMultiCombo_Representative.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Middleman lookup: customer_type rows whose voucher type is in middleman_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Middleman_Dropdown() Handles SlcMultiCombo_Middleman.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & middleman_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Middleman.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Middleman.Table = dt
        SlcMultiCombo_Middleman.DisplayMember = "id"
        SlcMultiCombo_Middleman.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Zone lookup: customer_type rows whose voucher type is in zone_VoucherTypeId; like the
    ''' others, it reruns on every opening.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & zone_VoucherTypeId & ") and customertype_name like @search", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Zone.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Zone.Table = dt
        SlcMultiCombo_Zone.DisplayMember = "id"
        SlcMultiCombo_Zone.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub Cmb_LetterHeads_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeads.DropDown

    End Sub


End Class

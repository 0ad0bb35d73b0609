' Each handler refills its picker from MySQL at the moment the list is opened, so the entries
' follow the company and fiscal year currently picked in Cmb_Companies and Cmb_FiscalYear and the
' text already typed into the picker. Most pickers read customer_type rows whose vouchertype_id is
' in a form-level id list that is spliced into the SQL text. The customer and brand-customer
' pickers read the customers table instead. Every query runs on the shared connection conn, is
' rebuilt on each open and goes into a fresh DataTable, so nothing is cached between openings.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Party-type picker, narrowed to postable customer_type rows whose voucher type is listed in
    ''' PartyType_VoucherTypeId; the same query shape, with only the id list changed, is reused by
    ''' most handlers below.
    ''' </summary>
    Private Sub SlcMultiCombo_CustType_Dropdown() Handles SlcMultiCombo_CustType.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        ' The id list is joined into the SQL string rather than bound, so it has to read as a
        ' valid SQL list; for example, a value of "3,7" produces "vouchertype_id in (3,7)".
        ' Company, fiscal year and name are bound as parameters.
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & PartyType_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' Apostrophes are stripped before the text is wrapped in wildcards, giving a substring
        ' match: typing "ab" sends "%ab%", and typing "O'Ne" sends "%ONe%", which then only
        ' matches names that contain "ONe" with no apostrophe.
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_CustType.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        ' Fill opens conn if it is closed and leaves it as it found it, so the handler does not
        ' manage the connection state itself.
        DataAdapter.Fill(DataTable)

        ' Assigning a new table replaces whatever list the previous opening showed, so rows from
        ' an earlier company or year do not carry over.
        SlcMultiCombo_CustType.Table = DataTable
        SlcMultiCombo_CustType.DisplayMember = "id"
        SlcMultiCombo_CustType.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Brand picker: the same customer_type query as the party-type picker, with the voucher type
    ''' list taken from BrandVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Brand_Dropdown() Handles SlcMultiCombo_Brand.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & BrandVoucherType_Id & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Brand.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Brand.Table = DataTable
        SlcMultiCombo_Brand.DisplayMember = "id"
        SlcMultiCombo_Brand.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Brand-customer picker; unlike the customer_type pickers it reads the customers table,
    ''' filters on companies_id, has no ispostable condition and sorts by customer_name, so its
    ''' entries arrive in alphabetical order.
    ''' </summary>
    Private Sub SlcMultiCombo_BrandCust_Dropdown() Handles SlcMultiCombo_BrandCust.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        ' BrandcustVoucherType_Id is spliced into the IN clause as text, just as in the other
        ' pickers, so it must also be a ready-made id list.
        DataCommand = New MySqlCommand("SELECT customer_id as 'Id', customer_name as Name FROM customers WHERE vouchertype_id in (" & BrandcustVoucherType_Id & ") and customers.companies_id=@company_id and customers.fiscalyear_id=@fiscalyear_id and customer_name like @name order by customer_name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_BrandCust.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_BrandCust.Table = DataTable
        SlcMultiCombo_BrandCust.DisplayMember = "id"
        SlcMultiCombo_BrandCust.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Origin picker: postable customer_type rows for the voucher types in OriginVoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Origin_Dropdown() Handles SlcMultiCombo_Origin.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & OriginVoucherType_Id & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Origin.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Origin.Table = DataTable
        SlcMultiCombo_Origin.DisplayMember = "id"
        SlcMultiCombo_Origin.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' First grouping picker: postable customer_type rows for the voucher types in
    ''' Group1VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group1_Dropdown() Handles SlcMultiCombo_Group1.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & Group1VoucherType_Id & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Group1.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Group1.Table = DataTable
        SlcMultiCombo_Group1.DisplayMember = "id"
        SlcMultiCombo_Group1.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    ''' <summary>
    ''' Second grouping picker: the same query shape as Group1, driven by Group2VoucherType_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_Group2_Dropdown() Handles SlcMultiCombo_Group2.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & Group2VoucherType_Id & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Group2.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Group2.Table = DataTable
        SlcMultiCombo_Group2.DisplayMember = "id"
        SlcMultiCombo_Group2.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    ''' <summary>
    ''' Customer picker. It is the only handler that returns more than Id and Name, and it adds
    ''' contact details, the customer type and the letterhead for each customer in the voucher types
    ''' from Party_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        ' The LEFT OUTER JOINs keep customers that have no letterhead or no customer type; for
        ' those rows, Head and Cust Type come back as null while Id, Name, Contact and Address are
        ' still filled. Hid is the customer's own LetterHead_id, so it is present even when no
        ' matching letterheads row exists.
        DataCommand = New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=@company_id and customers.fiscalyear_id=@fiscalyear_id and customers.Customer_name like @name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Customer.Table = DataTable
        SlcMultiCombo_Customer.DisplayMember = "id"
        ' The display order differs from the SELECT order (Head is listed before Cust Type). The
        ' names here must match the SQL aliases, including the space in "Cust Type".
        SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ''' <summary>
    ''' Source location picker: postable customer_type rows for the voucher types in
    ''' location_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & location_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Location.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Location.Table = DataTable
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Destination location picker; it has its own id list, LocationTo_VoucherTypeId, so it can
    ''' offer a different set from the source location picker.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationTo_Dropdown() Handles SlcMultiCombo_LocationTo.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & LocationTo_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_LocationTo.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_LocationTo.Table = DataTable
        SlcMultiCombo_LocationTo.DisplayMember = "id"
        SlcMultiCombo_LocationTo.ColumnsToDisplay = {"Id", "Name"}


    End Sub

    ''' <summary>
    ''' Representative picker: postable customer_type rows (ispostable=1) for the voucher types in
    ''' rep_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Representative_Dropdown() Handles SlcMultiCombo_Representative.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Representative.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Representative.Table = DataTable
        SlcMultiCombo_Representative.DisplayMember = "id"
        SlcMultiCombo_Representative.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Uses the same rep_VoucherTypeId list as the Representative picker but asks for ispostable=0.
    ''' The two pickers therefore split that voucher type into non-postable rows here and postable
    ''' rows there, and no row appears in both.
    ''' </summary>
    Private Sub SlcMultiCombo_RepHead_Dropdown() Handles SlcMultiCombo_RepHead.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=0 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_RepHead.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_RepHead.Table = DataTable
        SlcMultiCombo_RepHead.DisplayMember = "id"
        SlcMultiCombo_RepHead.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Middleman picker: postable customer_type rows for the voucher types in
    ''' middleman_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Middleman_Dropdown() Handles SlcMultiCombo_Middleman.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & middleman_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Middleman.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Middleman.Table = DataTable
        SlcMultiCombo_Middleman.DisplayMember = "id"
        SlcMultiCombo_Middleman.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Zone picker: postable customer_type rows for the voucher types in zone_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown
        Dim DataAdapter As MySqlDataAdapter
        Dim DataTable As DataTable
        Dim DataCommand As MySqlCommand
        DataCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@company_id and customer_type.fiscalyear_id=@fiscalyear_id and vouchertype_id in (" & zone_VoucherTypeId & ") and customertype_name like @name", conn)
        DataCommand.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        DataCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Zone.MyText, "'", "") & "%")
        DataTable = New DataTable()
        DataAdapter = New MySqlDataAdapter()
        DataAdapter.SelectCommand = DataCommand
        DataAdapter.Fill(DataTable)

        SlcMultiCombo_Zone.Table = DataTable
        SlcMultiCombo_Zone.DisplayMember = "id"
        SlcMultiCombo_Zone.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Letterheads go through Common.FillComboBox rather than a picker table. The company and
    ''' fiscal year are joined into the where text as literals instead of being bound as parameters;
    ''' for example, company 2 and year 5 give " where LetterHeads.Company_Id=2 and
    ''' LetterHeads.FiscalYear_Id=5", and "-ALL-" is passed as the last argument.
    ''' </summary>
    Private Sub Cmb_LetterHeads_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeads.DropDown
        Common.FillComboBox(Cmb_LetterHeads, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Companies.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue, "-ALL-")
    End Sub


End Class

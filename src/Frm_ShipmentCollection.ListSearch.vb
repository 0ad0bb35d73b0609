' Searches courier shipments and opens, prints and fills shipment entries from the results.
' Cmd_ShowResults_Click builds one MySQL query from the find controls and binds it to Grd_Results.
' It then hides the detail columns and colours the weight and courier-charge differences.
' Grd_Results_DoubleClick uses the hidden courierShipment_id column to load a row into the entry
' tab through Blank_All and Fill_All. The two dropdown handlers fill the shipper pickers for the
' selected fiscal year and company. SlcMultiCombo_Shipper_AfterSelectEvent copies the picked
' shipper's details into the entry fields.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click

        ' A row comes back only if the logged-in user holds the Search access type on this form's
        ' voucher type. The user name is escaped for the quoted literal.
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' The form must already be created, so no query runs before then.
        If Me.Created = False Then Exit Sub
        ' Code below finds grid columns by these aliases, so a renamed alias must be renamed there
        ' too. "Diff. Wt." is booked weight minus courier weight, so 2.5 and 2.0 give 0.5000.
        ' "Courier Chg. Diff." is the four courier charges added together, minus gross_charges.
        Dim qstr As String = "SELECT couriershipments.courierShipment_id,DATE_FORMAT(couriershipments.Dated,'%M %d, %Y')  Dated,DeliveryStatus.customertype_name AS 'Delivery Status',couriershipments.Display_id as Id,couriershipments.CollectPacket_Id AS 'Packet Id',couriershipments.CourierTracking_Id AS 'Courier Tracking Id',Invoice_No as 'Our Inv No.', Invoice_Date as 'Inv. Dated',couriershipments.shipper_name 'Shipper Name',couriershipments.shipper_phone 'Shipper Phone',couriershipments.consignee_name 'Consignee Name',couriershipments.consignee_phone 'Consignee Phone',couriershipments.consignee_phone2 'Consignee Phone2',consignee_city.customertype_name 'Consignee City',format(couriershipments.CollectedAmount,0) 'Booked Amount',customer_type.customertype_name AS 'Shipment Type',format(couriershipments.CollectPacket_Wt,4) 'Booked Wt.',format(couriershipments.CourierCompany_Wt,4) AS 'Courier Wt.',format(couriershipments.CollectPacket_Wt-couriershipments.CourierCompany_Wt,4) 'Diff. Wt.',couriers.customer_name AS 'Courier',CourierCompany_Id,customers.customer_name AS 'Shipper Account',couriershipments.shipper_id,Shipper_City.customertype_name 'Shipper City',couriershipments.shipper_email 'Shipper Email',couriershipments.shipper_address 'Shipper Address',couriershipments.consignee_address 'Consignee Address',couriershipments.consignee_email 'Consignee Email',couriershipments.Product_Description 'Product Desc.',couriershipments.Pieces,format(couriershipments.StandardCharges,0) AS 'Standard Charges',format(couriershipments.Tax_Value,0) AS 'Tax',format(couriershipments.DeliveryCharges,0) AS 'Delivery Charges',format(couriershipments.Pickup_Amount,0) AS 'Pickup Charges',format(couriershipments.Packing_Charges,0) AS 'Packing Charges',format(couriershipments.Total_Payable,0) AS 'Shipper Balance',format(CourierCharges_01+CourierCharges_02+CourierCharges_03+CourierCharges_04,0) AS 'Courier Charges',couriershipments.receipt_invoice_cheque_no 'Chq#', couriershipments.receipt_invoice_cheque_date 'Chq Date', (CourierCharges_01+CourierCharges_02+CourierCharges_03+CourierCharges_04)-gross_charges 'Courier Chg. Diff.',couriershipments.Remarks " _
            & " FROM couriershipments " _
            & " left outer JOIN customer_type ON couriershipments.ShipmentType_Id = customer_type.customertype_id " _
            & " left outer join customers ON couriershipments.shipper_id = customers.customer_id  " _
            & " left outer join customers couriers ON couriershipments.CourierCompany_Id = couriers.customer_id  " _
            & " left outer JOIN customer_type DeliveryStatus ON couriershipments.DeliveryStatus_Id = DeliveryStatus.customertype_id " _
            & " left outer JOIN customer_type Shipper_City ON couriershipments.shipper_city = Shipper_City.customertype_id " _
            & " left outer JOIN customer_type Consignee_City ON couriershipments.consignee_city = Consignee_City.customertype_id "

        ' The pickers are written back so that From starts at midnight and To ends at 23:59:59.
        ' For example, To set to 5 March 14:20 becomes 5 March 23:59:59, so the whole last day is
        ' included.
        Dt_From.Value = Dt_From.Value.Date
        Dt_To.Value = Dt_To.Value.Date.AddDays(1).AddSeconds(-1)
        Dim StrDlvStatus As String = ""

        ' Checked delivery status ids are joined for an "in" list. For example, ids 2 and 5 give
        ' "2,5".
        For Each item In Lst_DelStatus_n.CheckedItems
            StrDlvStatus = IIf(Len(StrDlvStatus) = 0, item("customertype_id").ToString, StrDlvStatus & "," & item("customertype_id").ToString)
        Next

        ' Every clause starts with " and " so that it can follow " where true ". If only one date
        ' is checked, the other bound becomes 1901/1/1 or 2999/1/1. Val reads the leading number
        ' and Str adds a leading space, so "12abc" gives " 12". The weight bounds and
        ' Cmb_WeightDiffFind both test the booked-minus-courier difference: index 0 adds no
        ' filter, index 1 keeps negative differences and any other index keeps positive ones.
        ' Fiscal year and company are always applied. Cheque index 1 keeps only rows whose
        ' receipt_status is 'Paid'.
        Dim wstr As String = _
                             " and couriershipments.vouchertype_id = " & Me.Tag & _
                             IIf(Txt_IdFrom.Text = "", "", " and couriershipments.display_id>=" & Str(Val(Txt_IdFrom.Text))) & _
                             IIf(Txt_IdTo.Text = "", "", " and couriershipments.display_id<=" & Str(Val(Txt_IdTo.Text))) & _
                             IIf(Dt_From.Checked Or Dt_To.Checked, " and couriershipments.dated between '" & _
                                IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & _
                                IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & _
                             IIf(MyConvertToDecimal(SlcMultiCombo_ShipperFind.MyId) = 0, "", " and couriershipments.shipper_id =" & MyConvertToDecimal(SlcMultiCombo_ShipperFind.MyId)) & _
                             IIf(Txt_ConsigneeNameFind.Text = "", "", " and consignee_name like '%" & MySqlHelper.EscapeString(Txt_ConsigneeNameFind.Text) & "%'") & _
                             IIf(Txt_ConsigneePhoneFind.Text = "", "", " and consignee_phone like '%" & MySqlHelper.EscapeString(Txt_ConsigneePhoneFind.Text) & "%'") & _
                             IIf(Txt_PacketIdFind.Text = "", "", " and CollectPacket_Id like '%" & MySqlHelper.EscapeString(Txt_PacketIdFind.Text) & "%'") & _
                             IIf(Cmb_CourierCompanySentViaFind.Text = "" Or Cmb_CourierCompanySentViaFind.Text = "-ALL-", "", " and CourierCompany_Id = " & Cmb_CourierCompanySentViaFind.SelectedValue) & _
                             IIf(Txt_CourierWeightFrom.Text = "", "", " and couriershipments.CollectPacket_Wt-couriershipments.CourierCompany_Wt >=" & Str(Val(Txt_CourierWeightFrom.Text))) & _
                             IIf(Txt_CourierWeightTo.Text = "", "", " and couriershipments.CollectPacket_Wt-couriershipments.CourierCompany_Wt<=" & Str(Val(Txt_CourierWeightTo.Text))) & _
                             IIf(Cmb_WeightDiffFind.SelectedIndex = 0, "", IIf(Cmb_WeightDiffFind.SelectedIndex = 1, " and couriershipments.CollectPacket_Wt-couriershipments.CourierCompany_Wt<0 ", " and couriershipments.CollectPacket_Wt-couriershipments.CourierCompany_Wt > 0 ")) & _
                             IIf(Txt_CourierTrackingIdFind.Text = "", "", " and CourierTracking_Id like '%" & MySqlHelper.EscapeString(Txt_CourierTrackingIdFind.Text) & "%'") & _
                             IIf((MyConvertToDecimal(SlcMultiCombo_DelStatus.MyId) <> 0) And Tlp_DelStatus.Visible, " and couriershipments.DeliveryStatus_Id = " & MyConvertToDecimal(SlcMultiCombo_DelStatus.MyId), "") & _
                             IIf((StrDlvStatus <> "") And Tlp_DelStatus_n.Visible, " and couriershipments.DeliveryStatus_Id in (" & StrDlvStatus & ") ", "") & _
                             " and couriershipments.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                             " and couriershipments.company_id=" & Cmb_Company.SelectedValue & _
                             IIf(SlcMultiCombo_ChqNo.MyText = "", "", " and receipt_invoice_cheque_no='" & MySqlHelper.EscapeString(SlcMultiCombo_ChqNo.MyText & "") & "'") & _
                             IIf(Cmb_ChqRcvdFromCourier.SelectedIndex <> 1, "", " and couriershipments.receipt_status='Paid'")

        Dim Cmd As New MySqlCommand(qstr & " where true " & wstr & " order by Dated", conn)
        Dim objDataSet As New DataSet
        Dim adp As New MySqlDataAdapter
        ' A CommandTimeout of 0 lets a large search run with no time limit.
        Cmd.CommandTimeout = 0
        adp.SelectCommand = Cmd
        objDataSet.Reset()
        adp.Fill(objDataSet, "couriershipments")
        ' A list scrolled right is brought back to its first column before its columns go (Mono
        ' kept drawing from the scrolled-to column, beyond the two that stay, and threw).
        If Grd_Results.RowCount > 0 Then Grd_Results.CurrentCell = Grd_Results.Rows(0).Cells(0)
        ' The grid is unbound first, so the new table's columns replace the old ones when it is
        ' bound again.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing

        Grd_Results.DataSource = objDataSet
        Grd_Results.DataMember = "couriershipments"
        Grd_Results.RowHeadersVisible = False
        ' The hidden columns stay in the grid. The double-click handler reads courierShipment_id
        ' from them.
        Grd_Results.Columns("courierShipment_id").Visible = False
        Grd_Results.Columns("CourierCompany_Id").Visible = False
        Grd_Results.Columns("Shipper Account").Visible = False
        Grd_Results.Columns("Shipper Phone").Visible = True
        Grd_Results.Columns("shipper_id").Visible = False
        Grd_Results.Columns("Shipper City").Visible = False
        Grd_Results.Columns("Shipper Email").Visible = False
        Grd_Results.Columns("Shipper Address").Visible = False
        Grd_Results.Columns("Consignee Address").Visible = False
        Grd_Results.Columns("Consignee Email").Visible = False
        Grd_Results.Columns("Product Desc.").Visible = False
        Grd_Results.Columns("Pieces").Visible = False
        Grd_Results.Columns("Standard Charges").Visible = False
        Grd_Results.Columns("Tax").Visible = False
        Grd_Results.Columns("Delivery Charges").Visible = False
        Grd_Results.Columns("Pickup Charges").Visible = False
        Grd_Results.Columns("Packing Charges").Visible = False
        Grd_Results.Columns("Shipper Balance").Visible = False
        Grd_Results.Columns("Courier Charges").Visible = False
        Grd_Results.Columns("Remarks").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Address columns are fixed at 200 pixels wide, and every other column is sized to fit all
        ' its cells.
        For k As Integer = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(k).HeaderText.Contains("Address") Then
                Grd_Results.Columns(k).Width = 200
            Else
                Grd_Results.Columns(k).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next

        ' Negative differences are coloured pink and positive ones green-yellow, while zero keeps
        ' the default colour. For example, a "Diff. Wt." of -0.2500 turns pink.
        For k As Integer = 0 To Grd_Results.RowCount - 1
            If MyConvertToDecimal(Grd_Results.Rows(k).Cells("Diff. Wt.").Value) < 0 Then
                Grd_Results.Rows(k).Cells("Diff. Wt.").Style.BackColor = Color.Pink
            ElseIf MyConvertToDecimal(Grd_Results.Rows(k).Cells("Diff. Wt.").Value) > 0 Then
                Grd_Results.Rows(k).Cells("Diff. Wt.").Style.BackColor = Color.GreenYellow
            End If
            If MyConvertToDecimal(Grd_Results.Rows(k).Cells("Courier Chg. Diff.").Value) < 0 Then
                Grd_Results.Rows(k).Cells("Courier Chg. Diff.").Style.BackColor = Color.Pink
            ElseIf MyConvertToDecimal(Grd_Results.Rows(k).Cells("Courier Chg. Diff.").Value) > 0 Then
                Grd_Results.Rows(k).Cells("Courier Chg. Diff.").Style.BackColor = Color.GreenYellow
            End If
        Next

        ' After each search the selected count is reset to 0, and Txt_StandingAt shows the current
        ' row's zero-based index.
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
        Tb_StatusSelectedCount.Text = "0"
        Txt_StandingAt.Text = Grd_Results.CurrentCellAddress.Y

    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert stands for an entry already open in the entry tab, so that entry is
        ' not replaced.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The tab switch and Blank_All run before the row check, so a double-click with no current
        ' row still leaves a blank entry tab.
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("courierShipment_id").Value, 0, 0)
        ' Clears any row filter on ds_trans's default view after the entry is loaded.
        ds_trans.Tables(0).DefaultView.RowFilter = ""

    End Sub

    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        ' Needs the Print access type on this voucher type, checked in the same way as the search
        ' right.
        Dim rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' Process.Start hands the link to the shell, which opens it with its associated program.
        ' Nothing happens when the link is empty.
        If Me.Print_SlipLink <> "" Then System.Diagnostics.Process.Start(Me.Print_SlipLink)

    End Sub
    Private Sub SlcMultiCombo_PartyFind_Dropdown() Handles SlcMultiCombo_ShipperFind.Dropdown
        ' The list is loaded only when both the fiscal year and the company have numeric
        ' selections.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim qstr As Object = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid'" & _
                                " FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                " WHERE customers.active=1 and customers.vouchertype_id=" & Shipper_VouchertypeId & _
                                " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                                " AND customers.companies_id = " & Cmb_Company.SelectedValue

        ' The search clause and its parameter are added only when text has been typed, so the
        ' query never refers to a parameter that is missing. For example, "ali" becomes "%ali%",
        ' which matches the name, cell number or ref anywhere.
        Dim wstr As String = IIf(SlcMultiCombo_ShipperFind.MyText = "", "", " and (Customer_name like @shipperFind or customer_cellno like @shipperFind or ref like @shipperFind)  ")
        Dim Party_cmd As New MySqlCommand(qstr & wstr & " order by customers.customer_name", conn)
        If SlcMultiCombo_ShipperFind.MyText <> "" Then Party_cmd.Parameters.AddWithValue("@shipperFind", "%" & SlcMultiCombo_ShipperFind.MyText & "%")
        Dim Party_adp As New MySqlDataAdapter()
        Dim Party_dt As New DataTable()
        Party_adp.SelectCommand = Party_cmd
        Party_adp.Fill(Party_dt)

        SlcMultiCombo_ShipperFind.Table = Party_dt
        SlcMultiCombo_ShipperFind.DisplayMember = "id"
        ' The query returns seven columns, but this picker shows only the first five.
        SlcMultiCombo_ShipperFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type"}

    End Sub

    Private Sub SlcMultiCombo_Shipper_AfterSelectEvent() Handles SlcMultiCombo_Shipper.AfterSelectEvent
        ' The inner join on zone_id means a customer whose zone has no customer_type row returns
        ' nothing, so the fields are cleared.
        Dim customers_DS As DataSet = MyDataSet("select *,customertype_name from customers inner join customer_type on customers.zone_id=customer_type.customertype_id where customers.customer_id=" & SlcMultiCombo_Shipper.MyId, "customers")
        If customers_DS.Tables(0).Rows.Count > 0 Then
            Txt_ShipperName.Text = customers_DS.Tables(0).Rows(0).Item("customer_name").ToString
            Txt_ShipperAddress.Text = customers_DS.Tables(0).Rows(0).Item("customer_address").ToString
            SlcMultiCombo_ShipperCity.MyId = customers_DS.Tables(0).Rows(0).Item("zone_id")
            SlcMultiCombo_ShipperCity.MyText = customers_DS.Tables(0).Rows(0).Item("customertype_name")
            ' The city's own after-select handler runs for the copied city as if the city had been
            ' picked by hand.
            SlcMultiCombo_ShipperCity_AfterSelectEvent()
            Txt_ShipperEmail.Text = customers_DS.Tables(0).Rows(0).Item("customer_email").ToString
            Txt_ShipperPhone.Text = customers_DS.Tables(0).Rows(0).Item("customer_cellno").ToString

        Else
            ' When no shipper row is found, every copied field, including the city picker, is
            ' reset to empty.
            Txt_ShipperName.Text = ""
            Txt_ShipperAddress.Text = ""
            SlcMultiCombo_ShipperCity.MyId = ""
            SlcMultiCombo_ShipperCity.MyText = ""
            Txt_ShipperEmail.Text = ""
            Txt_ShipperPhone.Text = ""
        End If
    End Sub
End Class

' Runs the search tab of the hotel service transaction form. Searching checks the user's Search
' right, builds a filtered query over hotel room transactions and binds the result to the results
' grid; double-clicking a row loads it into the entry tab. Printing checks a separate Print right,
' picks a report by PrintType_Id and the user's copy choice, and limits it to the id in Txt_Id.
' Three dropdown handlers fill the customer pickers for the selected fiscal year and company. A
' shared handler recomputes room nights and amount whenever quantity, dates, rate or nights
' change. Every query runs on the shared conn, which must already be open, since no handler here
' opens it.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the Search right, then builds the SELECT and its filters, runs them into a new
    ''' DataSet and rebinds Grd_Results to that table.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim OrderBy As String
        ' The form's Tag is the voucher type id, and it is matched against rights.module_id. The
        ' user is looked up by the name typed in the login form's Txt_Id, and ifnull turns a null
        ' right_id into 0.
        Dim RightCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                     "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
                                    "(select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = " & _
                                     "(select accesstype_id from access_types where accesstype_name='Search'))", conn)
        RightCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, which converts to 0 here, so
        ' a missing row and a null right_id both lead to the denial below.
        Dim RightCmdHAsX As Integer = RightCmd.ExecuteScalar

        If RightCmdHAsX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The rights message can still appear before this check stops a search on a form whose
        ' Created flag is not set.
        If Not Created Then Exit Sub

        ' Despite its name, OrderBy holds the SELECT list and joins. The travel agent and party
        ' columns are added only when their visibility flag equals 1, so the grid's column set can
        ' change between searches. Left joins keep rows with no agent or party, while inner joins
        ' drop rows whose hotel or room type has no customer_type row. abs() shows a negative
        ' RoomQty as positive.
        OrderBy = "SELECT hotelroom_trans.hotelRoomTrans_id,hotelroom_trans.Display_id Id," & _
                 "DATE_FORMAT(hotelroom_trans.Dated,'%M %d, %Y')  Dated, " & _
                 "hotelroom_trans.ConfirmationCode as 'Confirmation Code'," & IIf(TravelAgent_visible = 1, "travelagents.customer_name `Travelt Agent`, ", "") & _
                 " hotels.customertype_name `Hotel`, " & _
                 IIf(Party_Visible = 1, "party.customer_name `Party`, ", "") & _
                 "hotelroom_trans.Guest_Name Guest, " & _
                 "roomtypes.customertype_name `Room Type`, " & _
                 "abs(hotelroom_trans.RoomQty) `Qty.`, " & _
                 "DATE_FORMAT(hotelroom_trans.Stay_From,'%M %d, %Y')  `From`, " & _
                  "DATE_FORMAT(hotelroom_trans.Stay_Upto,'%M %d, %Y') `To`," & _
                 "hotelroom_trans.RoomDays `NTS`, " & _
                 "format(hotelroom_trans.RoomRate,2) `Rate`, " & _
                 "format(hotelroom_trans.RoomAmount,2) `Amount` " & _
                 " FROM " & _
                 "hotelroom_trans" & _
                 " Left Outer JOIN customers travelagents ON hotelroom_trans.TravelAgent_Id = travelagents.customer_id " & _
                 " Left Outer JOIN customers Party ON hotelroom_trans.party_Id = party.customer_id " & _
                 " INNER JOIN customer_type hotels ON hotelroom_trans.Hotel_Id = hotels.customertype_id " & _
                 " INNER JOIN customer_type roomtypes ON hotelroom_trans.RoomType_Id = roomtypes.customertype_id "


        ' Every piece starts with " and ", so any mix of empty and filled filters appends cleanly
        ' after "where true". Voucher type, fiscal year and company always apply. If only one date
        ' box is checked, the other end is opened wide with 1901/1/1 or 2999/1/1. Party and agent
        ' filters are skipped when their id converts to 0, and hotel and room type are skipped for
        ' empty or "-ALL-". Check-in bounds test Stay_From and check-out bounds test Stay_Upto.
        Dim Where_Clause As String = " and hotelroom_trans.vouchertype_id = " & Me.Tag & _
                                    IIf(Txt_IdFrom.Text = "", "", " and hotelroom_trans.display_id>=@IdFrom") & _
                                    IIf(Txt_IdTo.Text = "", "", " and hotelroom_trans.display_id<=@IdTo") & _
                                    IIf(Dt_From.Checked <> 0 Or Dt_To.Checked <> 0, " and hotelroom_trans.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & _
                                    IIf(MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and hotelroom_trans.Party_id =" & MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId)) & _
                                    IIf(MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId) = 0, "", " and hotelroom_trans.TravelAgent_Id =" & MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId)) & _
                                    IIf(Txt_ConfirmationCodeFind.Text = "", "", " and ConfirmationCode like @ConfirmationCode") & _
                                    IIf(Txt_GuestFind.Text = "", "", " and (Guest_Name like @Guest or Guest_Number like @Guest)") & _
                                    IIf(Cmb_HotelFind.Text = "" Or Cmb_HotelFind.Text = "-ALL-", "", " and Hotel_Id = " & Cmb_HotelFind.SelectedValue) & _
                                    IIf(Cmb_RoomTypeFind.Text = "" Or Cmb_RoomTypeFind.Text = "-ALL-", "", " and RoomType_Id = " & Cmb_RoomTypeFind.SelectedValue) & _
                                      " and hotelroom_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                      " and hotelroom_trans.company_id=" & Cmb_Company.SelectedValue & _
                                      IIf(Dt_CheckinFrom.Checked, " and hotelroom_trans.Stay_From >= '" & Common.MySqlDateTime(Dt_CheckinFrom.Value) & "'", "") & _
                                     IIf(Dt_CheckinTo.Checked, " and hotelroom_trans.Stay_From <= '" & Common.MySqlDateTime(Dt_CheckinTo.Value) & "'", "") & _
                                     IIf(Dt_CheckoutFrom.Checked, " and hotelroom_trans.Stay_Upto >= '" & Common.MySqlDateTime(Dt_CheckoutFrom.Value) & "'", "") & _
                                     IIf(Dt_CheckoutTo.Checked, " and hotelroom_trans.Stay_Upto <= '" & Common.MySqlDateTime(Dt_CheckoutTo.Value) & "'", "")
        ' "where true" gives the leading " and " of each filter something to follow, and results
        ' are ordered by transaction date.
        Dim Cmd As New MySqlCommand(OrderBy & " where true " & Where_Clause & " order by hotelroom_trans.Dated", conn)
        ' The id bounds are passed as the raw text of the boxes.
        Cmd.Parameters.AddWithValue("@IdFrom", Txt_IdFrom.Text)
        Cmd.Parameters.AddWithValue("@IdTo", Txt_IdTo.Text)
        ' Both like patterns wrap the text in %, so "abc" becomes "%abc%" and matches anywhere in
        ' the field. The guest pattern is tested against both Guest_Name and Guest_Number.
        Cmd.Parameters.AddWithValue("@ConfirmationCode", "%" & Txt_ConfirmationCodeFind.Text & "%")
        Cmd.Parameters.AddWithValue("@Guest", "%" & Txt_GuestFind.Text & "%")
        Dim Ds As New DataSet, web_Da As New MySqlDataAdapter

        ' A CommandTimeout of 0 lets the query run with no time limit.
        Cmd.CommandTimeout = 0
        web_Da.SelectCommand = Cmd
        Ds.Reset()

        web_Da.Fill(Ds, "hotelroom_trans")
        ' The grid is unbound first, then DataSource is set before DataMember, so it binds to the
        ' fresh table named "hotelroom_trans", the same name given to Fill.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = Ds
        Grd_Results.DataMember = "hotelroom_trans"

        Grd_Results.RowHeadersVisible = False

        ' The id column stays in the grid but is hidden, because the double-click handler reads it
        ' from the current row.
        Grd_Results.Columns("hotelRoomTrans_id").Visible = False

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        DORNEMEX.Common.Set_GridColumnAutoSizeMode(Grd_Results)

    End Sub

    ''' <summary>
    ''' Refuses while Tb_Revert is visible, which the message treats as an entry already being open.
    ''' The tab switch and Blank_All run before the row check, so a double-click with no current row
    ''' still leaves a blank entry tab.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected entry" & vbNewLine & _
                    "An entry is already open", MsgBoxStyle.Information) : Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Passes the hidden hotelRoomTrans_id of the current row, plus two zeros, to Fill_All.
        ' Afterwards the row filter on the first table of ds_trans is cleared, so all of that
        ' table's rows show.
        Fill_All(Grd_Results.Rows.Item(Grd_Results.CurrentCellAddress.Y).Cells("hotelRoomTrans_id").Value, 0, 0)
        ds_trans.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' Uses the same rights query as the search, but with the Print access type, and the same rule
    ''' that Nothing becomes 0 and denies.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim RightCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                     "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
                                    "(select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = " & _
                                     "(select accesstype_id from access_types where accesstype_name='Print'))", conn)
        RightCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RightCmdHAsX As Integer = RightCmd.ExecuteScalar

        If RightCmdHAsX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Sale_AnsW, purchase_AnsW, SaleReturn_AnsW As String
        Dim ReportTable_DSet As Object
        ReportTable_DSet = Nothing
        ' PrintType_Id chooses the report family and the input box chooses agent or guest copy.
        ' When PrintType_Id is not 1, 2 or 3, no case matches, ReportTable_DSet stays Nothing, and
        ' the viewer is still shown with it.
        Select Case PrintType_Id
            Case 1
                ' The default answer 2 preselects the guest copy. Any answer other than 1 or
                ' 2 ends without printing.
                Sale_AnsW = InputBox("1 = Agent Copy" & vbNewLine & "2 = Guest Copy", "Print Options", 2)
                Select Case Sale_AnsW
                    Case "1"
                        ReportTable_DSet = New Dsr_HotelService_Sale_Agent_Colored
                    Case "2"
                        ReportTable_DSet = New Dsr_HotelService_Sale_Guest_Colored
                    Case Else : Exit Sub
                End Select
            Case 2
                ' Same prompt rule as the sale case; a cancelled InputBox returns an empty string,
                ' which falls to Case Else and ends without printing.
                purchase_AnsW = InputBox("1 = Agent Copy" & vbNewLine & "2 = Guest Copy", "Print Options", 2)
                Select Case purchase_AnsW
                    Case "1"
                        ReportTable_DSet = New Dsr_HotelService_Purchase_Agent
                    Case "2"
                        ReportTable_DSet = New Dsr_HotelService_Purchase_Guest
                    Case Else : Exit Sub
                End Select
            Case 3
                ' Case 3 creates the plain sale agent and guest reports, where case 1 creates the
                ' colored ones.
                SaleReturn_AnsW = InputBox("1 = Agent Copy" & vbNewLine & "2 = Guest Copy", "Print Options", 2)
                Select Case SaleReturn_AnsW
                    Case "1"
                        ReportTable_DSet = New Dsr_HotelService_Sale_Agent
                    Case "2"
                        ReportTable_DSet = New Dsr_HotelService_Sale_Guest
                    Case Else : Exit Sub
                End Select
        End Select


        Frm_PrintPreview.rpt_Viewer.ReportSource = ReportTable_DSet
        ' The selection formula keeps only the transaction whose id is in Txt_Id, so the report
        ' shows the entry currently loaded, not the row selected in the grid.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{hotelroom_trans.hotelRoomTrans_id} = " & MyConvertToDecimal(Txt_Id.Text)
        ' The preview opens as an MDI child of mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain

        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' Lists active customers for the selected fiscal year and company. Unlike the entry pickers,
    ''' it has no voucher type filter, so customers of every voucher type appear. It exits without
    ''' loading anything while either combo's selected value is not numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_PartyFind_Dropdown() Handles SlcMultiCombo_PartyFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim OrderBy As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                          "customers.customer_cellno AS Contact, " & _
                                          "customers.customer_address AS Address, " & _
                                          "customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                           "FROM            customers LEFT OUTER JOIN " & _
                                          "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                           " WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue
        ' Non-empty text is matched against name, cell number and ref with the %text% pattern;
        ' empty text lists every customer the base query allows.
        Dim Where_Clause As String = IIf(SlcMultiCombo_PartyFind.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ")

        Dim Cmd As New MySqlCommand(OrderBy & Where_Clause & " order by customers.customer_name", conn)
        Cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_PartyFind.MyText & "%")
        Dim Dt As New DataTable(), Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)

        ' Each picker gets a freshly filled table each time it drops down, showing the same seven
        ' columns.
        SlcMultiCombo_PartyFind.Table = Dt
        SlcMultiCombo_PartyFind.DisplayMember = "id"
        SlcMultiCombo_PartyFind.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    ''' <summary>
    ''' Same as the search picker, but limited to customers whose vouchertype_id equals
    ''' Party_VouchertypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim OrderBy As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                          "customers.customer_cellno AS Contact, " & _
                                          "customers.customer_address AS Address, " & _
                                          "customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                           "FROM            customers LEFT OUTER JOIN " & _
                                          "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                          " WHERE customers.active=1 and customers.vouchertype_id=" & Party_VouchertypeId & _
                                          " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue
        Dim Where_Clause As String = IIf(SlcMultiCombo_Party.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ")

        Dim Cmd As New MySqlCommand(OrderBy & Where_Clause & " order by customers.customer_name", conn)
        Cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Party.MyText & "%")
        Dim PartyDt As New DataTable(), Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(PartyDt)
        SlcMultiCombo_Party.Table = PartyDt
        SlcMultiCombo_Party.DisplayMember = "id"
        SlcMultiCombo_Party.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    ''' <summary>
    ''' Same as the party picker, but limited to customers whose vouchertype_id equals
    ''' TravelAgent_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_TravelAgent_Dropdown() Handles SlcMultiCombo_TravelAgent.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim OrderBy As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                          "customers.customer_cellno AS Contact, " & _
                                          "customers.customer_address AS Address, " & _
                                          "customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                           "FROM            customers LEFT OUTER JOIN " & _
                                          "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                          " WHERE customers.active=1 and customers.vouchertype_id=" & TravelAgent_VoucherTypeId & _
                                          " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue
        Dim Where_Clause As String = IIf(SlcMultiCombo_TravelAgent.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ")

        Dim Cmd As New MySqlCommand(OrderBy & Where_Clause & " order by customers.customer_name", conn)
        Cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_TravelAgent.MyText & "%")
        Dim Agent_Dt As New DataTable(), Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Agent_Dt)
        SlcMultiCombo_TravelAgent.Table = Agent_Dt
        SlcMultiCombo_TravelAgent.DisplayMember = "id"
        SlcMultiCombo_TravelAgent.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    ''' <summary>
    ''' Also handles Txt_HotelDays.TextChanged, so writing Txt_HotelDays below runs this handler
    ''' again. The second run computes the same values from the same inputs.
    ''' </summary>
    Private Sub Txt_HotelDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_HotelRoomQty.TextChanged, Dt_StayTo.ValueChanged, Dt_StayFrom.ValueChanged, Txt_HotelRate.TextChanged, Txt_HotelDays.TextChanged
        ' Room nights are the day difference between the stay dates times the room quantity; for
        ' example, a stay of 3 days with 2 rooms gives 3 × 2 = 6.
        Txt_HotelDays.Text = DateDiff(DateInterval.Day, Dt_StayFrom.Value, Dt_StayTo.Value) * MyConvertToDecimal(Txt_HotelRoomQty.Text)
        ' Amount is nights times rate at 2 decimals; for example, 6 nights at a rate of 150 gives
        ' 900.
        Txt_HotelAmount.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_HotelDays.Text) * MyConvertToDecimal(Txt_HotelRate.Text), 2)
    End Sub

End Class

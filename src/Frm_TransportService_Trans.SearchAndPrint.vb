' Runs the search tab and printing for a transport-service voucher form. Search and print first
' look up the current user's right for this form's voucher type, taken from Me.Tag, and stop if
' none is found. Search then queries hotelroom_trans with optional filters and binds the rows to
' Grd_Results. Double-clicking a result loads that record into the entry tab through Blank_All and
' Fill_All. Three dropdown handlers fill customer lookup combos for the selected fiscal year and
' company, and the PartyFind and TravelAgentFind selections then act as search filters. Every
' query runs on the shared connection conn.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks the Search right, builds the filtered query from the search-tab controls, and rebinds
    ''' Grd_Results to the new result set.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' ExecuteScalar returns Nothing when the user has no matching rights row, and that
        ' converts to 0 in the Integer, so a missing row and a null right_id (mapped to 0 by
        ' ifnull) both count as no access.
        Dim qry_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                                           "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                           "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        qry_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rights_value As Integer = qry_rights.ExecuteScalar
        If rights_value = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' If the form has not yet been created, the search ends without a message.
            If Me.Created = False Then Exit Sub
        End If

        ' The Travel Agent and Party columns are included only when their visibility flag equals
        ' 1, so the set of grid columns can change between searches. Stay_From is shown as the
        ' transport date and Stay_Upto only as an hour:minute pickup time. Rate is the absolute
        ' value of RoomRate, formatted with no decimals.
        Dim qry_Main As String = "SELECT hotelroom_trans.hotelRoomTrans_id,hotelroom_trans.Display_id Id," & _
                                                 "DATE_FORMAT(hotelroom_trans.Dated,'%M %d, %Y')  Dated, " & _
                                                 IIf(TravelAgent_visible = 1, "travelagents.customer_name `Travelt Agent`, ", "") & _
                                                 IIf(Party_Visible = 1, "party.customer_name `Party`, ", "") & _
                                                 "hotelroom_trans.Guest_Name Guest, " & _
                                                 "hotelroom_trans.Destination Destination, " & _
                                                 "hotelroom_trans.Vehicle Vehicle, " & _
                                                 "hotelroom_trans.Driver_Name Driver, " & _
                                                 "DATE_FORMAT(hotelroom_trans.Stay_From,'%M %d, %Y')  `Transport`, " & _
                                                 "DATE_FORMAT(hotelroom_trans.Stay_Upto,'%H:%i')  `Pickup`, " & _
                                                 "format(abs(hotelroom_trans.RoomRate),0) `Rate` " & _
                                                 " FROM hotelroom_trans" & _
                                                 " Left Outer JOIN customers travelagents ON hotelroom_trans.TravelAgent_Id = travelagents.customer_id " & _
                                                 " Left Outer JOIN customers Party ON hotelroom_trans.party_Id = party.customer_id "


        ' Each filter starts with " and " and is appended only when its control is filled or
        ' checked, so the pieces chain after "where true". If only one end of a date range is
        ' checked, the other end defaults to 1901/1/1 or 2999/1/1. For example, with only Dt_To
        ' checked, the condition is dated between 1901-01-01 and Dt_To. A party or agent id that
        ' converts to 0 adds no filter. Voucher type, fiscal year and company are always applied.
        Dim qry_search As String = " and hotelroom_trans.vouchertype_id = " & Me.Tag & IIf(Txt_IdFrom.Text = "", "", " and hotelroom_trans.display_id>=@IdFrom") & IIf(Txt_IdTo.Text = "", "", " and hotelroom_trans.display_id<=@IdTo") & _
                                    IIf(Dt_From.Checked Or Dt_To.Checked, " and hotelroom_trans.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & _
                                    IIf(Dt_TransportFrom.Checked Or Dt_TransportTo.Checked, " and hotelroom_trans.Stay_From between '" & IIf(Dt_TransportFrom.Checked, MySqlDateTime(Dt_TransportFrom.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_TransportTo.Checked, MySqlDateTime(Dt_TransportTo.Value), MySqlDateTime("2999/1/1")) & "' ", "") & _
                                    IIf(MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and hotelroom_trans.Party_id =" & MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId)) & _
                                    IIf(MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId) = 0, "", " and hotelroom_trans.TravelAgent_Id =" & MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId)) & _
                                    " and hotelroom_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and hotelroom_trans.company_id=" & Cmb_Company.SelectedValue & _
                                    IIf(Txt_GuestFind.Text = "", "", " and (hotelroom_trans.Guest_Name like @GuestFind or hotelroom_trans.Guest_Number like @GuestFind) ") & _
                                    IIf(Txt_DriverFind.Text = "", "", " and (hotelroom_trans.Driver_Name like @DriverFind or hotelroom_trans.Driver_Number like @DriverFind) ") & _
                                    IIf(Txt_VehicleFind.Text = "", "", " and (hotelroom_trans.Vehicle like @VehicleFind) ") & _
                                    IIf(Txt_DestinationFind.Text = "", "", " and (hotelroom_trans.Destination like @DestinationFind) ")


        ' "where true" gives the appended " and ..." filters a valid start even when no optional
        ' filter is present. Results are ordered by Dated.
        Dim qry As New MySqlCommand(qry_Main & " where true " & qry_search & " order by hotelroom_trans.Dated", conn)
        ' All six parameters are added whether or not their placeholders appear in the SQL, so the
        ' filter text and the parameter list do not have to be kept in step.
        qry.Parameters.AddWithValue("@IdFrom", Txt_IdFrom.Text)
        qry.Parameters.AddWithValue("@IdTo", Txt_IdTo.Text)
        ' Each text filter is wrapped in % wildcards, so it matches anywhere in the field. For
        ' example, "ali" becomes "%ali%".
        qry.Parameters.AddWithValue("@GuestFind", "%" & Txt_GuestFind.Text & "%")
        qry.Parameters.AddWithValue("@DriverFind", "%" & Txt_DriverFind.Text & "%")
        qry.Parameters.AddWithValue("@VehicleFind", "%" & Txt_VehicleFind.Text & "%")
        qry.Parameters.AddWithValue("@DestinationFind", "%" & Txt_DestinationFind.Text & "%")
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' A timeout of 0 lets a large search run without the command timing out.
        qry.CommandTimeout = 0
        da.SelectCommand = qry
        ds.Reset()
        da.Fill(ds, "hotelroom_trans")
        ' The data source and member are cleared before rebinding, so the grid picks up the new
        ' table and its possibly different columns.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "hotelroom_trans"

        Grd_Results.RowHeadersVisible = False
        ' The internal id stays in the bound table but is hidden. The double-click handler reads
        ' it to open the record.
        Grd_Results.Columns("hotelRoomTrans_id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Set_GridColumnAutoSizeMode(Grd_Results)

    End Sub

    ''' <summary>
    ''' Opens the double-clicked search result in the entry tab, unless an entry is already open
    ''' there.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert is treated as "an entry is currently open", and opening another
        ' record is refused.
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected entry" & vbNewLine & "An entry is already open", MsgBoxStyle.Information)
        Else
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            ' The tab switch and Blank_All happen before the row check. If there is no current
            ' row, the user still lands on a cleared entry tab.
            Blank_All()
            If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
            ' The hidden hotelRoomTrans_id of the current row identifies the record to Fill_All.
            Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("hotelRoomTrans_id").Value, 0, 0)
            ' Clears any row filter on the first table of ds_trans after the record is loaded.
            Me.ds_trans.Tables(0).DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks the Print right the same way as search, then opens a report for the record whose id
    ''' is in Txt_Id.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim qry_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                                           "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                           "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        qry_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rights_value As Integer = qry_rights.ExecuteScalar
        If rights_value = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
        End If
        ' Holds the chosen report instance, which becomes the viewer's report source.
        Dim report_name As Object
        report_name = Nothing

        ' PrintType_Id 1 offers an agent or guest sale copy, and 2 prints the purchase report. Any
        ' other value does nothing.
        Select Case PrintType_Id
            Case 1
                ' The prompt's default answer is 0. Any reply other than "1" or "2", including an
                ' empty reply from Cancel, exits without printing.
                Dim input As String = InputBox("1 = Agent Copy" & vbNewLine & "2 = Guest Copy", "Print Options", 0)
                Select Case input
                    Case "1"
                        report_name = New Dsr_TransportService_Sale_Agent
                    Case "2"
                        report_name = New Dsr_TransportService_Sale_Guest
                    Case Else
                        Exit Sub
                End Select
                Frm_PrintPreview.rpt_Viewer.ReportSource = report_name
                ' The Crystal selection formula limits the report to the single hotelroom_trans
                ' row whose id is currently in Txt_Id.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{hotelroom_trans.hotelRoomTrans_id} = " & Txt_Id.Text
                ' The preview opens as an MDI child of mdiMain, through the form's default
                ' instance.
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            Case 2
                report_name = New Dsr_TransportService_Purchase
                Frm_PrintPreview.rpt_Viewer.ReportSource = report_name
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{hotelroom_trans.hotelRoomTrans_id} = " & Txt_Id.Text
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the Party combo's list each time it drops down. It lists active customers under
    ''' Party_VouchertypeId for the selected fiscal year and company, filtered by the typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        ' Leaves the combo's current table unchanged when the fiscal year or company selection is
        ' not numeric, such as before those combos are bound. Those values are concatenated into
        ' the SQL below.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' The typed text is matched against name, cell number and ref only when it is non-empty.
        ' Results are sorted by name, and the Head column comes from the letterheads join, so it
        ' is null for customers without a letterhead.
        Dim qry As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', " & _
                             "letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                            "FROM            customers LEFT OUTER JOIN " & _
                                     "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  " & _
                                     "customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                             " WHERE customers.active=1 and customers.vouchertype_id=" & Party_VouchertypeId & " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                             " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                             IIf(Me.SlcMultiCombo_Party.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ") & _
                             " order by customers.customer_name"

        Dim SelectCommand As New MySqlCommand(qry, conn)
        ' The search text is wrapped as %text%, so a partial name or number anywhere in the field
        ' matches.
        SelectCommand.Parameters.AddWithValue("@SearchText", "%" & Me.SlcMultiCombo_Party.MyText & "%")
        Dim SelectTable As New DataTable
        Dim SlcDataAdapter As New MySqlDataAdapter

        SlcDataAdapter.SelectCommand = SelectCommand
        SlcDataAdapter.Fill(SelectTable)

        SlcMultiCombo_Party.Table = SelectTable
        ' DisplayMember is the id column, so the combo shows the customer id. The columns listed
        ' next are the ones shown in the drop-down grid.
        SlcMultiCombo_Party.DisplayMember = "id"

        SlcMultiCombo_Party.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}

    End Sub

    ''' <summary>
    ''' Same lookup as the Party dropdown, but for customers under TravelAgent_VoucherTypeId, loaded
    ''' into the travel-agent combo on the entry side.
    ''' </summary>
    Private Sub SlcMultiCombo_TravelAgent_Dropdown() Handles SlcMultiCombo_TravelAgent.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim qry As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', " & _
                             "letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                            "FROM            customers LEFT OUTER JOIN " & _
                                     "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  " & _
                                     "customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                             " WHERE customers.active=1 and customers.vouchertype_id=" & TravelAgent_VoucherTypeId & " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                             " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                             IIf(Me.SlcMultiCombo_TravelAgent.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ") & _
                             " order by customers.customer_name"

        Dim SelectCommand As New MySqlCommand(qry, conn)
        SelectCommand.Parameters.AddWithValue("@SearchText", "%" & Me.SlcMultiCombo_TravelAgent.MyText & "%")
        Dim SelectTable As New DataTable
        Dim SlcDataAdapter As New MySqlDataAdapter

        SlcDataAdapter.SelectCommand = SelectCommand
        SlcDataAdapter.Fill(SelectTable)

        ' The fetched table replaces the combo's previous list each time it drops down.
        SlcMultiCombo_TravelAgent.Table = SelectTable
        SlcMultiCombo_TravelAgent.DisplayMember = "id"
        SlcMultiCombo_TravelAgent.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}

    End Sub

    ''' <summary>
    ''' Same party lookup, feeding the search-tab combo. Its MyId becomes the Party_id filter in the
    ''' search query, where an id of 0 means no party filter.
    ''' </summary>
    Private Sub SlcMultiCombo_Partyfind_Dropdown() Handles SlcMultiCombo_PartyFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim qry As String = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', " & _
                             "letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                            "FROM            customers LEFT OUTER JOIN " & _
                                     "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  " & _
                                     "customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                             " WHERE customers.active=1 and customers.vouchertype_id=" & Party_VouchertypeId & " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                             " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                             IIf(Me.SlcMultiCombo_PartyFind.MyText = "", "", " and (Customer_name like @SearchText or customer_cellno like @SearchText or ref like @SearchText)  ") & _
                             " order by customers.customer_name"

        Dim SelectCommand As New MySqlCommand(qry, conn)
        SelectCommand.Parameters.AddWithValue("@SearchText", "%" & Me.SlcMultiCombo_PartyFind.MyText & "%")
        Dim SelectTable As New DataTable
        Dim SlcDataAdapter As New MySqlDataAdapter

        SlcDataAdapter.SelectCommand = SelectCommand
        SlcDataAdapter.Fill(SelectTable)

        SlcMultiCombo_PartyFind.Table = SelectTable
        SlcMultiCombo_PartyFind.DisplayMember = "id"
        ' The displayed columns match the aliases in the query above. Renaming an alias there
        ' requires the same change here.
        SlcMultiCombo_PartyFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}

    End Sub

End Class

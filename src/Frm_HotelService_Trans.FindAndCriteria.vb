' Builds the search filter for the hotel room transaction list and serves the find-panel lookups
' of this form. MakeCriteria_List turns the filled find controls into one filter string, joining
' each active condition with "and" after a voucher type test taken from the form's Tag. The two
' Dropdown handlers query customers and customer types for the current fiscal year and company and
' hand the rows to their multi-column combos. Tb_find_Click checks Search rights before asking for
' an id to load, and Tb_AutoAddSave_Click reloads, edits and saves each transaction of the current
' year and company in display order.
Imports MySql.Data.MySqlClient
Imports slcMultiCombo.slcMultiCombo
Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a filter string written in {table.field} syntax. Every condition after the first is
    ''' added only when its control holds a value: blank text boxes, unchecked date pickers and
    ''' lookups whose id converts to 0 add nothing, so with all controls empty the result is only
    ''' the voucher type test. Example: Tag 5 and Txt_IdFrom "10" give
    ''' {hotelroom_trans.vouchertype_id}=5 followed by and {hotelroom_trans.Display_id}&gt;=10.
    ''' </summary>
    Private Function MakeCriteria_List() As String
        MakeCriteria_List = "{hotelroom_trans.vouchertype_id}=" & Me.Tag & " "
        ' Id bounds go through Common.MyConvertToDecimal, while fiscal year and company use
        ' SelectedValue as it stands, gated on the combo text not being empty.
        MakeCriteria_List = MakeCriteria_List & _
        IIf(Txt_IdFrom.Text = "", "", " and {hotelroom_trans.Display_id}>=" & Common.MyConvertToDecimal(Txt_IdFrom.Text)) & _
        IIf(Txt_IdTo.Text = "", "", " and {hotelroom_trans.Display_id}<=" & Common.MyConvertToDecimal(Txt_IdTo.Text)) & _
        IIf(Cmb_FiscalYear.Text = "", "", " and {hotelroom_trans.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue & " ") & _
        IIf(Cmb_Company.Text = "", "", " and {hotelroom_trans.company_id}=" & Cmb_Company.SelectedValue & " ")

        ' Dates are written as Date (year,month,day) from the picker's value, so any time of day
        ' is dropped; the outer Checked test alone decides whether the bound is added.
        MakeCriteria_List = MakeCriteria_List & IIf(Dt_From.Checked, " and {hotelroom_trans.dated} >= " & IIf(Dt_From.Checked, "Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_From.Value) & ")", "'2001,01,01'"), "")
        MakeCriteria_List = MakeCriteria_List & IIf(Dt_To.Checked, " and {hotelroom_trans.dated} <= " & IIf(Dt_To.Checked, "Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_To.Value) & ")", "'2050-01-01'"), "")

        ' The check-in range filters Stay_From and the check-out range below filters Stay_Upto;
        ' each bound is inclusive and independent, so a lower bound can be set without an upper
        ' one.
        MakeCriteria_List = MakeCriteria_List & IIf(Dt_CheckinFrom.Checked, " and {hotelroom_trans.Stay_From} >= " & IIf(Dt_CheckinFrom.Checked, "Date (" & Year(Dt_CheckinFrom.Value) & "," & Month(Dt_CheckinFrom.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_CheckinFrom.Value) & ")", "'2001,01,01'"), "")
        MakeCriteria_List = MakeCriteria_List & IIf(Dt_CheckinTo.Checked, " and {hotelroom_trans.Stay_From} <= " & IIf(Dt_CheckinTo.Checked, "Date (" & Year(Dt_CheckinTo.Value) & "," & Month(Dt_CheckinTo.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_CheckinTo.Value) & ")", "'2050-01-01'"), "")

        MakeCriteria_List = MakeCriteria_List & IIf(Dt_CheckoutFrom.Checked, " and {hotelroom_trans.Stay_Upto} >= " & IIf(Dt_CheckoutFrom.Checked, "Date (" & Year(Dt_CheckoutFrom.Value) & "," & Month(Dt_CheckoutFrom.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_CheckoutFrom.Value) & ")", "'2001,01,01'"), "")
        MakeCriteria_List = MakeCriteria_List & IIf(Dt_CheckoutTo.Checked, " and {hotelroom_trans.Stay_Upto} <= " & IIf(Dt_CheckoutTo.Checked, "Date (" & Year(Dt_CheckoutTo.Value) & "," & Month(Dt_CheckoutTo.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_CheckoutTo.Value) & ")", "'2050-01-01'"), "")

        ' Party and travel agent come from the multi-combos' MyId; an id that converts to 0, such
        ' as when nothing is picked, leaves the filter out.
        MakeCriteria_List = MakeCriteria_List & IIf(Common.MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and ({hotelroom_trans.Party_id} = " & SlcMultiCombo_PartyFind.MyId & " or {hotelroom_trans.Party_id} = " & SlcMultiCombo_PartyFind.MyId & " )")
        MakeCriteria_List = MakeCriteria_List & IIf(Common.MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId) = 0, "", " and ({hotelroom_trans.TravelAgent_Id} = " & SlcMultiCombo_TravelAgentFind.MyId & " or {hotelroom_trans.TravelAgent_Id} = " & SlcMultiCombo_TravelAgentFind.MyId & " )")

        ' Text searches wrap the input in * wildcards for a contains match and strip single quotes
        ' so the input cannot close the quoted literal; guest text is matched against both name
        ' and number.
        MakeCriteria_List = MakeCriteria_List & IIf(Txt_ConfirmationCodeFind.Text = "", "", " and {hotelroom_trans.ConfirmationCode} like '*" & Replace(Txt_ConfirmationCodeFind.Text, "'", "") & "*'")
        MakeCriteria_List = MakeCriteria_List & IIf(Txt_GuestFind.Text = "", "", " and ({hotelroom_trans.Guest_Name} like '*" & Replace(Txt_GuestFind.Text, "'", "") & "*' or {hotelroom_trans.Guest_Number} like '*" & Replace(Txt_GuestFind.Text, "'", "") & "*')")

        ' Hotel and room type filters are added only when SelectedValue converts to a non-zero
        ' number.
        MakeCriteria_List = MakeCriteria_List & IIf(Common.MyConvertToDecimal(Cmb_HotelFind.SelectedValue) = 0, "", " and ({hotelroom_trans.Hotel_Id} = " & Cmb_HotelFind.SelectedValue & " or {hotelroom_trans.Hotel_Id} = " & Cmb_HotelFind.SelectedValue & " )")
        MakeCriteria_List = MakeCriteria_List & IIf(Common.MyConvertToDecimal(Cmb_RoomTypeFind.SelectedValue) = 0, "", " and ({hotelroom_trans.RoomType_Id} = " & Cmb_RoomTypeFind.SelectedValue & " or {hotelroom_trans.RoomType_Id} = " & Cmb_RoomTypeFind.SelectedValue & " )")

    End Function
    ''' <summary>
    ''' Loads active travel agents of the travel agent voucher type for the selected fiscal year and
    ''' company into the find combo. It exits without loading when either selection is not numeric,
    ''' leaving the combo's previous table in place.
    ''' </summary>
    Private Sub SlcMultiCombo_TravelAgentFind_Dropdown() Handles SlcMultiCombo_TravelAgentFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim Str As Object
        Str = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                          "FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN " & _
                         " customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                         " WHERE customers.active=1 and customers.vouchertype_id=" & TravelAgent_VoucherTypeId &
                         " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue &
                         " AND customers.companies_id = " & Cmb_Company.SelectedValue

        Dim Da As MySqlDataAdapter
        Dim Ds As DataTable
        Dim Dcom As MySqlCommand

        ' When text has been typed, it is matched against name, cell number or ref through @Find,
        ' which carries % on both sides for a contains match; rows are ordered by customer name.
        Dcom = New MySqlCommand(Str &
                     IIf(SlcMultiCombo_TravelAgentFind.MyText = "", "", " and (Customer_name like @Find or customer_cellno like @Find or ref like @Find)  ") & _
                    " order by customers.customer_name",
                    conn)
        Dcom.Parameters.AddWithValue("@Find", "%" & SlcMultiCombo_TravelAgentFind.MyText & "%")
        Ds = New DataTable
        Da = New MySqlDataAdapter
        Da.SelectCommand = Dcom
        Da.Fill(Ds)

        ' The filled table becomes the combo's source, with Id as the display value and all seven
        ' selected columns shown.
        SlcMultiCombo_TravelAgentFind.Table = Ds
        SlcMultiCombo_TravelAgentFind.DisplayMember = "id"
        SlcMultiCombo_TravelAgentFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}


    End Sub

    ''' <summary>
    ''' Walks every transaction of this voucher type for the selected fiscal year and company in
    ''' ascending display id, loading each by its hotelRoomTrans_id with Fill_All and then calling
    ''' Edit_trans and save_trans, so each record is saved again in turn. The message appears
    ''' whether or not any rows were found.
    ''' </summary>
    Private Sub Tb_AutoAddSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AutoAddSave.Click
        Dim Ds As DataSet
        Ds = Common.MyDataSet("SELECT hotelroom_trans.hotelRoomTrans_id  FROM hotelroom_trans WHERE hotelroom_trans.vouchertype_id = " & Me.Tag & " and hotelroom_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and hotelroom_trans.company_id=" & Cmb_Company.SelectedValue & " order by hotelroom_trans.display_id ASC", "hotelroom_trans")
        If Ds.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                Fill_All(Ds.Tables(0).Rows(i).Item("hotelRoomTrans_id"), 0, 0)
                Edit_trans()
                save_trans()
            Next
        End If
        MsgBox("Finished Auto-Correction")
    End Sub
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim D1 As DataSet
        ' Looks up a rights row for the logged-in user name, this voucher type and the Search
        ' access type; when no row comes back the search is refused before anything is logged.
        D1 = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If D1.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The search is logged before the prompt, so it is recorded even if the user cancels.
        Common.Log(Me.Tag, "FIND", "")
        Dim Id As Integer
        ' Input that converts to 0, such as a cancelled or blank prompt, loads nothing; any other
        ' number is passed to Fill_All as its third argument.
        Id = Convert.ToInt32(Common.MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then
            Fill_All(0, 0, Id)
        End If
    End Sub
    ''' <summary>
    ''' Fills the room type combo with postable customer types of the room-type voucher type for the
    ''' selected fiscal year and company, exiting first when either selection is not numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_RoomType_Dropdown() Handles SlcMultiCombo_RoomType.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim Da As MySqlDataAdapter
        Dim Ds As DataTable
        Dim Dcom As MySqlCommand

        Dcom = New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' " & _
                                "FROM customer_type " & _
                                "WHERE vouchertype_id=" & RoomType_VouchertypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue & ") " & _
                                "and (customertype_name like @Find)", conn)
        ' Unlike the travel agent lookup, the like clause is always part of the query, so empty
        ' text becomes '%%' and matches every name.
        Dcom.Parameters.AddWithValue("@Find", "%" & Replace(SlcMultiCombo_RoomType.MyText, "'", "") & "%")
        Ds = New DataTable
        Da = New MySqlDataAdapter
        Da.SelectCommand = Dcom
        Da.Fill(Ds)

        SlcMultiCombo_RoomType.Table = Ds
        SlcMultiCombo_RoomType.DisplayMember = "Id"
        SlcMultiCombo_RoomType.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub

End Class

' Handles the list, report and search side of the transport service transaction form. A
' travel-agent lookup loads matching customers into a multi-column dropdown. Print Results checks
' the user's Print right, then builds two things from the same filter controls: a Crystal Reports
' selection formula and a readable criteria text. It shows the chosen report in the shared preview
' form, so adding a filter means updating both builders. A batch pass reloads, edits and saves
' each transaction for the current voucher type, fiscal year and company, and Find is gated on the
' Search right. The form's Tag supplies the voucher type id throughout.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form

    'Open Travel Agent's Find
    Private Sub SlcMultiCombo_TravelAgentfind_Dropdown() Handles SlcMultiCombo_TravelAgentFind.Dropdown
        ' Both combos must hold numeric selections because their values are joined straight into
        ' the SQL text; otherwise the dropdown keeps its previous table.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim Str_Sql As String
        ' Lists only active customers of the travel-agent voucher type in the chosen fiscal year
        ' and company; the outer joins keep customers that have no letterhead or customer type,
        ' with those columns empty.
        Str_Sql = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.active=1 and customers.vouchertype_id=" & TravelAgent_VoucherTypeId & " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue
        Dim FilterWith As String = ""
        Dim da As MySqlDataAdapter
        Dim dt As DataTable
        Dim cmd As MySqlCommand
        ' With no typed text no search clause is added and all matching agents are listed;
        ' otherwise name, cell number or ref must contain the text. The order by is appended last
        ' so it always follows the filter.
        cmd = New MySqlCommand(Str_Sql & IIf(SlcMultiCombo_TravelAgentFind.MyText = "", FilterWith, " and (Customer_name like @find or customer_cellno like @find or ref like @find)  ") & " order by customers.customer_name", conn)
        ' The parameter is added even when the clause is absent; typing abc becomes %abc%,
        ' matching anywhere in the field, after single quotes are stripped.
        cmd.Parameters.AddWithValue("@find", "%" & Replace(SlcMultiCombo_TravelAgentFind.MyText, "'", "") & "%")
        dt = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_TravelAgentFind.Table = dt

        SlcMultiCombo_TravelAgentFind.DisplayMember = "id"
        ' These names must match the column aliases in the query above, so renaming an alias means
        ' changing it here too.
        SlcMultiCombo_TravelAgentFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults.Click
        'Check for Permissions
        Dim mycm As MySqlCommand
        mycm = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        mycm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' CInt turns a missing row (Nothing) into 0 as well, so having no rights row denies
        ' printing just like a zero right_id.
        If CInt(mycm.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Logged before any report work, so each permitted print attempt is recorded.
        Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)

        ' Disabled while the report is prepared to block a second click; it is re-enabled once the
        ' non-modal preview has been shown.
        Cmd_PrintResults.Enabled = False

        'Make Printer Selection Criteria
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()

        Dim myObject As Object = Nothing
        ' Any PrintType_Id other than 1 or 2 leaves myObject as Nothing, so the viewer gets no
        ' report source.
        Select Case PrintType_Id
            Case 1 ' Sales Report
                myObject = New Dsr_TransportService_Sale_Report
            Case 2 ' Purchase Report
                myObject = New Dsr_TransportService_Purchase_Report
        End Select


        'Make Rpt Header Criteria ***** Header Display Start *****
        Dim Criteria As String = ""
        ' Each filter that is set adds one line to the header text and unset filters add nothing;
        ' IdFrom 5 and driver van give "From # 5" and "Driver: van" on separate lines.
        Criteria &= IIf(Txt_IdFrom.Text = "", "", vbCrLf & "From # " & Txt_IdFrom.Text)
        Criteria &= IIf(Txt_IdTo.Text = "", "", vbCrLf & "To # " & Txt_IdTo.Text)

        Criteria &= IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text)
        Criteria &= IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)

        Criteria &= IIf(Dt_TransportFrom.Checked = False, "", vbCrLf & "Check-in: " & Dt_TransportFrom.Text)
        Criteria &= IIf(Dt_TransportTo.Checked = False, "", vbCrLf & "Check-out: " & Dt_TransportTo.Text)

        Criteria &= IIf(SlcMultiCombo_PartyFind.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_PartyFind.MyText & "(" & SlcMultiCombo_PartyFind.MyId & ")")
        Criteria &= IIf(SlcMultiCombo_TravelAgentFind.MyText = "", "", vbCrLf & "Agent: " & SlcMultiCombo_TravelAgentFind.MyText & "(" & SlcMultiCombo_TravelAgentFind.MyId & ")")

        Criteria &= IIf(Txt_DriverFind.Text = "", "", vbCrLf & "Driver: " & Txt_DriverFind.Text)
        Criteria &= IIf(Txt_GuestFind.Text = "", "", vbCrLf & "Guest: " & Txt_GuestFind.Text)
        Criteria &= IIf(Txt_DestinationFind.Text = "", "", vbCrLf & "Destination: " & Txt_DestinationFind.Text)
        Criteria &= IIf(Txt_VehicleFind.Text = "", "", vbCrLf & "Vehicle: " & Txt_VehicleFind.Text)

        ' The report must declare a parameter named Criteria; the whole header text is passed as
        ' one discrete value.
        Dim CrpParam As New ParameterFields
        Dim CrpParamFld As New ParameterField
        Dim cpValue As New ParameterDiscreteValue

        CrpParamFld.ParameterFieldName = "Criteria"
        cpValue.Value = Trim(Criteria)
        CrpParamFld.CurrentValues.Add(cpValue)
        CrpParam.Add(CrpParamFld)

        ' The selection formula and parameters are set on the viewer before ReportSource is
        ' assigned.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = CrpParam
        'Make Rpt Header Criteria ***** Header Display End *****

        Frm_PrintPreview.rpt_Viewer.ReportSource = myObject
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        Cmd_PrintResults.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds a Crystal selection formula over hotelroom_trans fields. It always starts with the
    ''' voucher type from Tag and adds one and-clause for each filter that is set. Tag 12, IdFrom 5
    ''' and company 3 give {hotelroom_trans.vouchertype_id}=12 and
    ''' {hotelroom_trans.Display_id}&gt;=5 and {hotelroom_trans.company_id}=3.
    ''' </summary>
    Private Function MakeCriteria_List() As String
        MakeCriteria_List = "{hotelroom_trans.vouchertype_id}=" & Me.Tag & " "
        MakeCriteria_List = MakeCriteria_List _
                            & IIf(Txt_IdFrom.Text = "", "", " and {hotelroom_trans.Display_id}>=" & MyConvertToDecimal(Txt_IdFrom.Text)) _
                            & IIf(Txt_IdTo.Text = "", "", " and {hotelroom_trans.Display_id}<=" & MyConvertToDecimal(Txt_IdTo.Text)) _
                            & IIf(Cmb_FiscalYear.Text = "", "", " and {hotelroom_trans.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue & " ") _
                            & IIf(Cmb_Company.Text = "", "", " and {hotelroom_trans.company_id}=" & Cmb_Company.SelectedValue & " ")


        ' Dates are written as Crystal Date(y,m,d) literals built from each picker's Value, so
        ' time of day is dropped and month and day are unpadded, such as Date (y,3,5). Both
        ' transport pickers bound Stay_From.
        MakeCriteria_List = MakeCriteria_List _
                            & IIf(Dt_From.Checked, " and {hotelroom_trans.dated} >= " & IIf(Dt_From.Checked, "Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.Day(Dt_From.Value) & ")", "'2001,01,01'"), "") _
                            & IIf(Dt_To.Checked, " and {hotelroom_trans.dated} <= " & IIf(Dt_To.Checked, "Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.Day(Dt_To.Value) & ")", "'2050-01-01'"), "") _
                            & IIf(Dt_TransportFrom.Checked, " and {hotelroom_trans.Stay_From} >= " & IIf(Dt_TransportFrom.Checked, "Date (" & Year(Dt_TransportFrom.Value) & "," & Month(Dt_TransportFrom.Value) & "," & Microsoft.VisualBasic.Day(Dt_TransportFrom.Value) & ")", "'2001,01,01'"), "") _
                            & IIf(Dt_TransportTo.Checked, " and {hotelroom_trans.Stay_From} <= " & IIf(Dt_TransportTo.Checked, "Date (" & Year(Dt_TransportTo.Value) & "," & Month(Dt_TransportTo.Value) & "," & Microsoft.VisualBasic.Day(Dt_TransportTo.Value) & ")", "'2050-01-01'"), "")

        ' Party and agent clauses apply only when the id converts to a nonzero number. Text
        ' filters use Crystal like with * on both sides after quotes are stripped, so van matches
        ' any value containing it. Driver and guest text may match either the name or the number
        ' field.
        MakeCriteria_List = MakeCriteria_List & IIf(MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and ({hotelroom_trans.Party_id} = " & SlcMultiCombo_PartyFind.MyId & " or {hotelroom_trans.Party_id} = " & SlcMultiCombo_PartyFind.MyId & " )") _
                                               & IIf(MyConvertToDecimal(SlcMultiCombo_TravelAgentFind.MyId) = 0, "", " and ({hotelroom_trans.TravelAgent_Id} = " & SlcMultiCombo_TravelAgentFind.MyId & " or {hotelroom_trans.TravelAgent_Id} = " & SlcMultiCombo_TravelAgentFind.MyId & " )") _
                                               & IIf(Txt_DriverFind.Text = "", "", " and ({hotelroom_trans.Driver_Name} like '*" & Replace(Txt_DriverFind.Text, "'", "") & "*' or {hotelroom_trans.Driver_Number} like '*" & Replace(Txt_DriverFind.Text, "'", "") & "*')") _
                                                & IIf(Txt_GuestFind.Text = "", "", " and ({hotelroom_trans.Guest_Name} like '*" & Replace(Txt_GuestFind.Text, "'", "") & "*' or {hotelroom_trans.Guest_Number} like '*" & Replace(Txt_GuestFind.Text, "'", "") & "*')") _
                                                & IIf(Txt_VehicleFind.Text = "", "", " and ({hotelroom_trans.vehicle} like '*" & Replace(Txt_VehicleFind.Text, "'", "") & "*')") _
                                                & IIf(Txt_DestinationFind.Text = "", "", " and ({hotelroom_trans.destination} like '*" & Replace(Txt_DestinationFind.Text, "'", "") & "*')")
    End Function

    'To fill hotelroom_trans table with Auto-correct 
    'Note:
    'Use this Button for Auto-Corret the table: 'hotelroom_trans'
    Private Sub Tb_AutoAddSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AutoAddSave.Click
        Dim myds As DataSet
        ' Rows come back ordered by display_id, so records are reprocessed in display order.
        myds = MyDataSet("SELECT hotelroom_trans.hotelRoomTrans_id  FROM hotelroom_trans WHERE hotelroom_trans.vouchertype_id = " & Me.Tag & " and hotelroom_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and hotelroom_trans.company_id=" & Cmb_Company.SelectedValue & " order by hotelroom_trans.display_id ASC", "hotelroom_trans")
        If myds.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To myds.Tables(0).Rows.Count - 1
                ' Fill_All loads the transaction into the form, and Edit_trans and save_trans then
                ' act on that loaded state, so this order must be kept.
                Fill_All(myds.Tables(0).Rows(i)("hotelRoomTrans_id"), 0, 0)
                Edit_trans()
                save_trans()
            Next
        End If
        ' Shown even when no rows matched.
        MsgBox("Finished Auto-Correction")
    End Sub


    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        'Check for Permissions
        Dim myds As DataSet
        Dim tmp As Integer
        Dim mycm As MySqlCommand
        ' Unlike the print check, access here is granted when the query returns at least one row,
        ' whatever HasXs holds.
        mycm = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        mycm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        myds = New DataSet
        Dim da As New MySqlDataAdapter(mycm)
        da.Fill(myds, "rights")

        If myds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Log(Me.Tag, "FIND", "")

        ' Entering 0, or text that converts to 0, does nothing; otherwise the number is passed as
        ' Fill_All's third argument, while the batch pass uses the first.
        tmp = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find")))
        If tmp <> 0 Then _
            Fill_All(0, 0, tmp)
    End Sub
End Class

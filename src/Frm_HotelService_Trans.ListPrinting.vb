' Two print buttons each check that the current user holds the Print right for this form's voucher
' type, log the action, and open the shared print preview form on a report chosen by PrintType_Id.
' Each handler gives the viewer two things: a selection formula from MakeCriteria_List and a
' readable "Criteria" parameter listing the search fields that are filled in. The second button
' follows the same path but picks a colored sale report, and only when PrintType_Id is 1. Each
' button is disabled while the preview is set up and enabled again at the end.
Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults.Click

        ' The voucher type id stored in the form's Tag is matched against rights.module_id. The
        ' user is found by the name typed on the login form, and the access type by the name
        ' 'Print'.
        Dim chk_cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        chk_cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chk_cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no row matches. Converting that to Integer gives 0,
        ' so a missing rights row is treated the same as a null right_id.
        Dim Has_Right As Integer = chk_cmd.ExecuteScalar

        ' The check happens before logging or any viewer setup, so a denied user leaves nothing
        ' changed.
        If Has_Right = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)

        ' Disabling the button stops a second click while the report is being prepared.
        Cmd_PrintResults.Enabled = False

        ' The selection formula is set on the shared viewer before the report source is assigned
        ' below.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()
        Dim newrpt As Object = Nothing

        ' A PrintType_Id of 1 gives the sale report and 2 gives the purchase report. Any other
        ' value leaves newrpt as Nothing.
        Select Case PrintType_Id
            Case 1
                newrpt = New Dsr_HotelService_Sale_Report
            Case 2
                newrpt = New Dsr_HotelService_Purchase_Report
        End Select


        Dim criteria As String = ""

        ' Each IIf adds a vbCrLf-prefixed line only when its field has a value. For example,
        ' IdFrom "5" with IdTo empty adds vbCrLf & "From # 5" and nothing for the upper bound.
        criteria &= IIf(Txt_IdFrom.Text = "", "", vbCrLf & "From # " & Txt_IdFrom.Text) & IIf(Txt_IdTo.Text = "", "", vbCrLf & "To # " & Txt_IdTo.Text)

        ' Date bounds appear only when the picker's checkbox is ticked, shown in the picker's
        ' display format.
        criteria &= IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)

        criteria &= IIf(Dt_CheckinFrom.Checked = False, "", vbCrLf & "Check-in: " & Dt_CheckinFrom.Text) & IIf(Dt_CheckinTo.Checked = False, "", vbCrLf & "Check-out: " & Dt_CheckinTo.Text)

        ' Party and agent are shown as the displayed name followed by the id in parentheses, as
        ' "Party: name(id)".
        criteria &= IIf(SlcMultiCombo_PartyFind.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_PartyFind.MyText & "(" & SlcMultiCombo_PartyFind.MyId & ")")
        criteria &= IIf(SlcMultiCombo_TravelAgentFind.MyText = "", "", vbCrLf & "Agent: " & SlcMultiCombo_TravelAgentFind.MyText & "(" & SlcMultiCombo_TravelAgentFind.MyId & ")")

        criteria &= IIf(Txt_ConfirmationCodeFind.Text = "", "", vbCrLf & "Confirmation Code: " & Txt_ConfirmationCodeFind.Text)
        criteria &= IIf(Txt_GuestFind.Text = "", "", vbCrLf & "Guest: " & Txt_GuestFind.Text)
        criteria &= IIf(Cmb_HotelFind.Text = "", "", vbCrLf & "Hotel: " & Cmb_HotelFind.Text)
        criteria &= IIf(Cmb_RoomTypeFind.Text = "", "", vbCrLf & "Room Type: " & Cmb_RoomTypeFind.Text)

        Dim para_fields_lv1 As New CrystalDecisions.Shared.ParameterFields
        Dim para_field_lv1 As New CrystalDecisions.Shared.ParameterField
        Dim para_discrete_lv1 As New CrystalDecisions.Shared.ParameterDiscreteValue

        ' This name must match a parameter declared in the report, or the summary has nowhere to
        ' go.
        para_field_lv1.ParameterFieldName = "Criteria"
        para_discrete_lv1.Value = Trim(criteria)
        para_field_lv1.CurrentValues.Add(para_discrete_lv1)
        para_fields_lv1.Add(para_field_lv1)
        ' This assignment replaces the viewer's whole parameter collection with the single
        ' Criteria field.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = para_fields_lv1

        Frm_PrintPreview.rpt_Viewer.ReportSource = newrpt
        ' Frm_PrintPreview is used as one shared form, so both buttons reuse the same preview
        ' window inside mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        ' Show is non-modal, so the button is enabled again as soon as the preview opens.
        Cmd_PrintResults.Enabled = True
    End Sub
    ''' <summary>
    ''' This handler runs the same rights check, log entry and criteria summary as
    ''' Cmd_PrintResults_Click; only the report choice differs.
    ''' </summary>
    Private Sub Cmd_PrintResults_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults_2.Click


        Dim chk_cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        chk_cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chk_cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim Has_Right As Integer = chk_cmd.ExecuteScalar

        If Has_Right = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)

        Cmd_PrintResults_2.Enabled = False

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()
        Dim newrpt As Object = Nothing

        ' Only PrintType_Id 1 maps to a report here. For any other value the viewer receives
        ' Nothing as its source.
        Select Case PrintType_Id
            Case 1
                newrpt = New Dsr_HotelService_Sale_Report_Colored
        End Select


        Dim criteria As String = ""

        ' The criteria text is built exactly as in the first handler, so any change to the summary
        ' must be made in both places.
        criteria &= IIf(Txt_IdFrom.Text = "", "", vbCrLf & "From # " & Txt_IdFrom.Text) & IIf(Txt_IdTo.Text = "", "", vbCrLf & "To # " & Txt_IdTo.Text)

        criteria &= IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)

        criteria &= IIf(Dt_CheckinFrom.Checked = False, "", vbCrLf & "Check-in: " & Dt_CheckinFrom.Text) & IIf(Dt_CheckinTo.Checked = False, "", vbCrLf & "Check-out: " & Dt_CheckinTo.Text)

        criteria &= IIf(SlcMultiCombo_PartyFind.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_PartyFind.MyText & "(" & SlcMultiCombo_PartyFind.MyId & ")")
        criteria &= IIf(SlcMultiCombo_TravelAgentFind.MyText = "", "", vbCrLf & "Agent: " & SlcMultiCombo_TravelAgentFind.MyText & "(" & SlcMultiCombo_TravelAgentFind.MyId & ")")


        criteria &= IIf(Txt_ConfirmationCodeFind.Text = "", "", vbCrLf & "Confirmation Code: " & Txt_ConfirmationCodeFind.Text)
        criteria &= IIf(Txt_GuestFind.Text = "", "", vbCrLf & "Guest: " & Txt_GuestFind.Text)
        criteria &= IIf(Cmb_HotelFind.Text = "", "", vbCrLf & "Hotel: " & Cmb_HotelFind.Text)
        criteria &= IIf(Cmb_RoomTypeFind.Text = "", "", vbCrLf & "Room Type: " & Cmb_RoomTypeFind.Text)

        Dim para_fields_lv1 As New CrystalDecisions.Shared.ParameterFields
        Dim para_field_lv1 As New CrystalDecisions.Shared.ParameterField
        Dim para_discrete_lv1 As New CrystalDecisions.Shared.ParameterDiscreteValue

        para_field_lv1.ParameterFieldName = "Criteria"
        para_discrete_lv1.Value = Trim(criteria)
        para_field_lv1.CurrentValues.Add(para_discrete_lv1)
        para_fields_lv1.Add(para_field_lv1)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = para_fields_lv1

        Frm_PrintPreview.rpt_Viewer.ReportSource = newrpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        Cmd_PrintResults_2.Enabled = True

    End Sub

End Class

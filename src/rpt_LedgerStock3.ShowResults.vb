' Builds and shows stock ledger reports. Both the show-results button and the WhatsApp button come
' through one handler. It first checks that the user has the 'Search' right for the voucher type
' stored in the form's Tag. It then uses PrintType1_Id to pick a variant. Most variants run a
' stored procedure that fills tmp_stkledgerserial for the current user, delete rows outside the
' checked locations, choose a Crystal design and hand it to the shared Frm_PrintPreview, filtered
' to that user's rows. A few variants pass the work to helper methods. Print types 20 and 21 can
' instead export a PDF, upload it by FTP and send its link through a WhatsApp API call, using
' NewFileToken to make the file name unique. The clicked button stays disabled while the work
' runs.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for both Cmd_ShowResults and Cmd_WA. sender is used late-bound for Enabled and name, so
    ''' the button that was clicked is the one disabled and re-enabled. Only print types 20 and 21
    ''' behave differently depending on which button it was.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click, Cmd_WA.Click

        ' Looks up right_id for the logged-in user, the voucher type in Me.Tag and the access type
        ' named 'Search', and ifnull turns a null right into 0. If either nested select finds no
        ' row, the comparison is against NULL and nothing matches.
        Dim Tmp_Validation As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        ' Me.Tag holds the voucher type id for this check; it also starts the exported PDF file
        ' name in the WhatsApp path.
        Tmp_Validation.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        ' The user name is read from the Txt_Id text box on the Connect_to_Application form.
        Tmp_Validation.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' Runs on the shared conn, which must already be open. When no row matches, ExecuteScalar
        ' returns Nothing and the implicit conversion to Integer makes it 0, so a missing right
        ' and a null right are refused alike.
        Dim Has_Rights As Integer = Tmp_Validation.ExecuteScalar
        ' The rights check happens before the button is disabled, so this early exit leaves the
        ' button usable.
        If Has_Rights = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If
        ' From here on, every early Exit Sub sets sender.Enabled back to True before leaving. Any
        ' new exit path has to do the same, or the button stays greyed out.
        sender.Enabled = False
        Dim Tmp_AddPara2RptViewer As ParameterField
        Dim Tmp_AddDiscreteValue2Param As ParameterDiscreteValue
        Dim Tmp_RptViewer_ParaFields As ParameterFields
        Dim Cmd_StkLedgerSerial As MySqlCommand
        ' Rpt_Option is Object so that it can hold any of the report designs and reach
        ' ReportDefinition, DataDefinition, ExportOptions and Export by late binding.
        Dim Rpt_Option As Object = Nothing
        ' These Object variables receive the MySqlParameter returned by Parameters.Add. Each case
        ' reuses them for its own command and sets Value late-bound once the parameters are added.
        Dim v_companyid, v_stocksTable_Name, v_ShowValue, v_fiscalyearid, v_locationid, v_itemid, v_serial, v_dt_from, v_dt_to, v_InsertIntoTempTable, v_UserId As Object
        Dim DisabilityId As Decimal = 1
        ' Tmp_STR collects a comma-separated list of customertype_id values from the checked
        ' location items; for example, checked ids 3 and 7 give "3,7". It stays empty when the
        ' location panel is hidden or nothing is checked, and the location deletes below are
        ' skipped in that case.
        Dim Tmp_STR As String = ""
        If Tlp_Location_n.Visible Then
            For Each v In Lst_Location_n.CheckedItems
                ' IIf evaluates both branches, but both are plain string expressions here: the
                ' first id starts the list and each later id is appended after a comma.
                Tmp_STR = IIf(Len(Tmp_STR) = 0, v("customertype_id").ToString, Tmp_STR & "," & v("customertype_id").ToString)
            Next

        End If
        ' PrintType1_Id picks the report variant. Values without a Case here run nothing and only
        ' reach the final re-enable of the button.
        Select Case PrintType1_Id
            Case 3

                ' Case 3. The Crystal parameter fields v_dtfrom and v_dtto carry the form's date
                ' range to the design through the viewer's ParameterFieldInfo, which is set before
                ' the report source is attached.
                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                ' MySqlDateTime converts the picker value, and the same converted values are also
                ' passed to the stored procedure below.
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                ' Assigning a new ParameterFields collection replaces whatever the reused preview
                ' viewer held from an earlier run.
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                ' "No" or an empty combo text picks the portrait design without values; any other
                ' text picks the landscape design with values. The same combo's SelectedIndex is
                ' also sent to the procedure as v_ShowValue.
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithRemarks
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape
                End If

                ' getSelectedItems is given the Tvw_COA tree, and the code then tests the shared
                ' SelectedItems string. An empty selection stops before any stored procedure runs
                ' and before the temporary table is touched.
                getSelectedItems(Tvw_COA)
                ' In a single-line If, every colon-joined statement after Then runs only when the
                ' condition holds, so the message, the re-enable and the exit happen together.
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                ' proc_stkLedgerSerial_v3 is called as a stored procedure with parameters added by
                ' name. A CommandTimeout of 0 lets the call run without a time limit.
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                ' Company_Id, FiscalYear_id, CurrentUser_Id and StocksTable_Name are shared values
                ' set outside this handler.
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                ' When the location panel is hidden, 0 is passed as the location id; otherwise the
                ' combo's MyId is converted with MyConvertToDecimal.
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                ' The serial filter is sent only for serialized inventory. When
                ' Serialized_Inventory is 0, an empty string goes to the procedure whatever the
                ' text box holds.
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                ' The delete, the update and the report below all read tmp_stkledgerserial rows
                ' for this user id, so those rows have to exist once ExecuteNonQuery returns.
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                ' SelectedIndex is the combo's position, and it is -1 when nothing is selected. An
                ' empty combo therefore sends -1 here, while the design choice above treats it
                ' like "No".
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                ' Runs synchronously on the UI thread. With no timeout, the form waits until the
                ' procedure finishes.
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ' Deletes this user's rows whose locationd_id is outside the checked list, for
                    ' example "... not in (3,7)". The Length test keeps an empty list from
                    ' producing "not in ()", which MySQL rejects as a syntax error.
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If


                ' Only this case fills attrib2, with the sale tax remarks found through each row's
                ' saletaxM_id. ifnull turns a missing match into an empty string, and the user_id
                ' condition limits the update to this user's rows.
                ExecuteQuery("update tmp_stkledgerserial set attrib2=ifnull((select remarks from saletax_m where saletaxm_id=tmp_stkledgerserial.saletaxM_id),'') where user_id=" & CurrentUser_Id)
                ' Every statement here filters tmp_stkledgerserial by user_id, and the record
                ' selection formula does the same for the report. For example, user 5 gives
                ' "{tmp_stkledgerserial.user_Id}=5".
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                ' The design instance becomes the viewer's source, and the parameters and
                ' selection formula set above apply to it when the preview opens.
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                ' Frm_PrintPreview is a shared form instance shown as an MDI child of mdiMain, and
                ' every previewing case reuses it.
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 4 calls proc_stkLedgerSerial3 with fewer parameters than case 3: no company,
            ' fiscal year, stock table or show-value. It always uses one portrait design, with no
            ' with-value choice.
            Case 4
                Dim Cmd_PMLStkLedger As MySqlCommand

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                ' The design is fixed here, whatever the value combo says.
                Rpt_Option = New Dsr_LedgerStkMultiPortraitWithoutSerial
                Cmd_PMLStkLedger = New MySqlCommand("proc_stkLedgerSerial3", conn)
                Cmd_PMLStkLedger.CommandType = CommandType.StoredProcedure

                ' The location parameter is added and filled before the item check. When no items
                ' are selected, the command is dropped without ever running.
                v_locationid = Cmd_PMLStkLedger.Parameters.Add("v_LocationId", MySqlDbType.Int64)

                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)

                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                v_itemid = Cmd_PMLStkLedger.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_itemid.Value = SelectedItems
                v_serial = Cmd_PMLStkLedger.Parameters.Add("v_serial", MySqlDbType.Text)
                ' Unlike case 3, the serial text goes as typed and does not depend on
                ' Serialized_Inventory.
                v_serial.Value = Txt_Serial.Text
                v_dt_to = Cmd_PMLStkLedger.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_dt_from = Cmd_PMLStkLedger.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_InsertIntoTempTable = Cmd_PMLStkLedger.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)

                v_InsertIntoTempTable.Value = 1 '1 for true and 0 for false
                v_UserId = Cmd_PMLStkLedger.Parameters.Add("v_UserId", MySqlDbType.Int64)
                v_UserId.Value = CurrentUser_Id
                ' The unlimited timeout is set before execution, which is when it takes effect.
                Cmd_PMLStkLedger.CommandTimeout = 0
                Cmd_PMLStkLedger.ExecuteNonQuery()

                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ' The same checked-location trim as case 3, applied after this procedure's
                    ' rows exist.
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If


                ' This case uses the same per-user selection but does not fill attrib2.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 5 repeats case 4's procedure and parameters but shows the landscape design
            ' Dsr_LedgerStkMultiWithoutSerial_Landscape.
            Case 5
                Dim Cmd_LSSGIL As MySqlCommand

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape
                Cmd_LSSGIL = New MySqlCommand("proc_stkLedgerSerial3", conn)
                Cmd_LSSGIL.CommandType = CommandType.StoredProcedure
                v_locationid = Cmd_LSSGIL.Parameters.Add("v_LocationId", MySqlDbType.Int64)

                ' The combo's location id is used only when the location panel is visible;
                ' otherwise 0 is sent.
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                v_itemid = Cmd_LSSGIL.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_itemid.Value = SelectedItems
                v_serial = Cmd_LSSGIL.Parameters.Add("v_serial", MySqlDbType.Text)
                v_serial.Value = Txt_Serial.Text
                v_dt_to = Cmd_LSSGIL.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_dt_from = Cmd_LSSGIL.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_InsertIntoTempTable = Cmd_LSSGIL.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)

                v_InsertIntoTempTable.Value = 1 '1 for true and 0 for false
                v_UserId = Cmd_LSSGIL.Parameters.Add("v_UserId", MySqlDbType.Int64)
                v_UserId.Value = CurrentUser_Id
                Cmd_LSSGIL.CommandTimeout = 0
                ' As in case 4, this call produces the rows the report reads, and the
                ' checked-location delete then trims them.
                Cmd_LSSGIL.ExecuteNonQuery()

                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If


                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            ' Case 6 uses proc_stkLedgerSerial_ralnerex with location, items, dates, the
            ' temp-table flag and user id, and no serial parameter. Its landscape design is fixed.
            Case 6
                Dim Cmd_RalneRex As MySqlCommand

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                Rpt_Option = New Dsr_LedgerStkRalneRex_Landscape
                Cmd_RalneRex = New MySqlCommand("proc_stkLedgerSerial_ralnerex", conn)
                Cmd_RalneRex.CommandType = CommandType.StoredProcedure
                v_locationid = Cmd_RalneRex.Parameters.Add("v_LocationId", MySqlDbType.Int64)

                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)

                ' The item check comes after the location parameter, as in cases 4 and 5.
                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                v_itemid = Cmd_RalneRex.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_itemid.Value = SelectedItems
                v_dt_to = Cmd_RalneRex.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_dt_from = Cmd_RalneRex.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_InsertIntoTempTable = Cmd_RalneRex.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)

                v_InsertIntoTempTable.Value = 1 '1 for true and 0 for false
                v_UserId = Cmd_RalneRex.Parameters.Add("v_UserId", MySqlDbType.Int64)
                v_UserId.Value = CurrentUser_Id
                Cmd_RalneRex.CommandTimeout = 0
                Cmd_RalneRex.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ' The trim applies to tmp_stkledgerserial here too, so this procedure's rows
                    ' are expected in that table.
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If


                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Cases 7 and 8 hand the whole job to Setup_Ledger_Tax with a fresh design instance.
            ' The date parameters, the item check and the preview are left to that method, and
            ' control then returns here to re-enable the button.
            Case 7
                Setup_Ledger_Tax(New Dsr_LedgerStkMulti_Tax_FinishedGoods)
            Case 8
                Setup_Ledger_Tax(New Dsr_LedgerStkMulti_Tax_StoreMaterial)
            ' Case 9 follows case 3 step for step, except that it picks the portrait design
            ' without remarks and does not fill attrib2.
            Case 9

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape
                End If

                getSelectedItems(Tvw_COA)
                ' As in every procedure-based case, an empty selection re-enables the button and
                ' leaves before the procedure runs.
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                ' Until this call completes, the trim and the preview below would see no rows for
                ' this run.
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If


                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 10 calls proc_stkLedgerSerial_v3_1, which gets no v_ShowValue. The value choice
            ' is applied to the design itself instead.
            Case 10

                Dim Cmd_StkLedgerSerial_v3_1 As MySqlCommand

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                ' One portrait design serves both the with-value and without-value outputs in this
                ' case.
                Rpt_Option = New Dsr_LedgerStkMultiPortrait_v31
                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial_v3_1 = New MySqlCommand("proc_stkLedgerSerial_v3_1", conn)
                Cmd_StkLedgerSerial_v3_1.CommandType = CommandType.StoredProcedure

                Cmd_StkLedgerSerial_v3_1.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial_v3_1.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)

                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                ' Same input values as case 3, minus v_ShowValue.
                Cmd_StkLedgerSerial_v3_1.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                ' When values are not wanted, DetailSection1 is suppressed on the same design
                ' instance the viewer already holds. The change therefore shows when the preview
                ' opens just after.
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option.ReportDefinition.Sections("DetailSection1").SectionFormat.EnableSuppress = True
                End If

                Frm_PrintPreview.Show()


            ' Case 11 runs proc_stkLedgerSerial_v3 like case 3 with the CPL landscape design.
            ' Before previewing, it computes a running balance for each item in
            ' tmp_stkledgerserial.
            Case 11
                Dim Cmd_TorasoBalance As MySqlCommand

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields

                Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_CPL_Landscape

                getSelectedItems(Tvw_COA)

                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub

                Cmd_TorasoBalance = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_TorasoBalance.CommandType = CommandType.StoredProcedure
                Cmd_TorasoBalance.CommandTimeout = 0
                v_companyid = Cmd_TorasoBalance.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_TorasoBalance.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_TorasoBalance.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                v_itemid = Cmd_TorasoBalance.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_TorasoBalance.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_TorasoBalance.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_TorasoBalance.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_TorasoBalance.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_TorasoBalance.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_TorasoBalance.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_TorasoBalance.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                Cmd_TorasoBalance.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If
                '----Balance CPL--------
                Dim DTx As DataSet, RateC As Decimal, Dty As DataSet, RowNumX, RowNumY As Integer
                ' Distinct item ids among this user's rows; each item's balance is built
                ' separately.
                DTx = MyDataSet("select distinct item_id from tmp_stkledgerserial where user_id=" & CurrentUser_Id, "tmp_stkledgerserial")
                For RowNumX = 0 To DTx.Tables(0).Rows.Count - 1
                    ' The running total restarts at 0 for every item, so one item's balance never
                    ' carries into the next.
                    RateC = 0
                    ' Reads one item's rows in date order. On the same date, larger QtyC values
                    ' come first, so a receipt of 10 and an issue of -4 on one day give balances
                    ' 10 then 6, rather than -4 then 6.
                    Dty = MyDataSet("select * from tmp_stkledgerserial where item_id=" & DTx.Tables(0).Rows(RowNumX).Item(0) & " and user_id=" & CurrentUser_Id & " order by dated asc, QtyC desc", "tmp_stkledgerserial")
                    For RowNumY = 0 To Dty.Tables(0).Rows.Count - 1
                        ' RateC holds the running quantity total, despite its name. For example,
                        ' QtyC values 10, -4 and 6 give BalQtyC values 10, 6 and 12.
                        RateC = RateC + Dty.Tables(0).Rows(RowNumY)("QtyC")
                        ' Each row is updated by its Id. BalQtyC gets the running total, and
                        ' BalQty_CPL gets ItemBal_CPL's result for that item and total, quoted as
                        ' a string. This costs one statement per row, so the time grows with the
                        ' row count.
                        ExecuteQuery("update tmp_stkledgerserial " & _
                                     " set BalQtyC=" & RateC & ", BalQty_CPL='" & (ItemBal_CPL(Dty.Tables(0).Rows(RowNumY)("Item_id"), RateC)) & "' " & _
                                     " where id=" & Dty.Tables(0).Rows(RowNumY)("Id"))
                    Next
                Next

                '----Balance CPL--------

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                ' The balances are written before the report source is attached, so the preview
                ' reads the updated rows.
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 12 is case 9 with the _J portrait and landscape designs. Here the location
            ' parameter is declared Int16.
            Case 12

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_J
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape_J
                End If

                getSelectedItems(Tvw_COA)
                ' No item selection means no procedure call and no preview.
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                ' The value choice reaches the procedure as v_ShowValue, as in case 3.
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 13 passes the rice ledger design to Process_StockLedger_Rice_V3, which does the
            ' rest.
            Case 13
                Process_StockLedger_Rice_V3(New Dsr_LedgerStk_Rice)

            ' Case 14 is case 9 with the designs that omit location, picked by the same value
            ' combo.
            Case 14

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields

                If (Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "") Then
                    Rpt_Option = New Dsr_LedgerStk_WoLocation
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStk_WoLocation_Value
                End If

                getSelectedItems(Tvw_COA)

                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub

                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                ' Rows for this run come from this call and are then trimmed by the checked
                ' locations.
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            ' Cases 15 to 17 first call Update_StockLedger_FIFO_V3, passing Cmd_ShowResults rather
            ' than sender. They then show designs that read tmp_stkledgerfifo. This handler does
            ' no item check before that call.
            Case 15

                Update_StockLedger_FIFO_V3(Cmd_ShowResults)

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields

                ' The FIFO value design is fixed; the value combo is not consulted here.
                Rpt_Option = New Dsr_LedgerStk_FIFO_Value

                ' {@Qty_Bal} is a formula in the design. Rows whose balance is 0.00 are dropped,
                ' along with other users' rows.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{@Qty_Bal} <> 0.00 and {tmp_stkledgerfifo.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 16 repeats case 15 with the FIFO summary design.
            Case 16

                Update_StockLedger_FIFO_V3(Cmd_ShowResults)

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields

                Rpt_Option = New Dsr_LedgerStk_FIFO_Value_Summary

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{@Qty_Bal} <> 0.00 and {tmp_stkledgerfifo.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 17 repeats case 15 with the lot-wise FIFO balance design.
            Case 17

                Update_StockLedger_FIFO_V3(Cmd_ShowResults)

                Tmp_RptViewer_ParaFields = New ParameterFields
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields

                Rpt_Option = New Dsr_BalanceStk_Lot_FIFO_Value

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{@Qty_Bal} <> 0.00 and {tmp_stkledgerfifo.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 18 is case 9 with the WithDecimals designs.
            Case 18

                Tmp_RptViewer_ParaFields = New ParameterFields

                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithDecimals
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape_WithDecimals
                End If

                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            ' Case 19 shows the IMEI design when values are off and the landscape value design
            ' otherwise.
            Case 19

                Tmp_RptViewer_ParaFields = New ParameterFields

                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkIMEI
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape
                End If

                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                ' Procedure inputs match case 3's, including v_ShowValue.
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            ' Case 20 uses the WithDecimals designs, with rates when values are on. It then
            ' branches on which button started the run.
            Case 20

                Tmp_RptViewer_ParaFields = New ParameterFields

                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithDecimals
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape_WithDecimalsAndRates
                End If

                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                ' Unlike the other cases, this one does not check the location panel's visibility:
                ' the combo id is always converted and passed.
                v_locationid.Value = MyConvertToDecimal(SlcMultiCombo_Location.MyId)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                ' sender.name tells the two buttons apart. Cmd_ShowResults opens the preview.
                ' Cmd_WA exports and sends the report instead, leaving the preview form prepared
                ' but not shown.
                Select Case sender.name
                    Case "Cmd_ShowResults"
                        Frm_PrintPreview.Show()
                    Case "Cmd_WA"
' The prompt repeats until check4validnumber accepts the input or the prompt is cancelled.
relookwtsapno:
                        ' InputBox returns an empty string both for Cancel and for a cleared box,
                        ' and either one ends the handler with the button re-enabled.
                        Dim phoneNumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
                        If phoneNumber = "" Then sender.Enabled = True : Exit Sub
                        If check4validnumber(phoneNumber) = False Then GoTo relookwtsapno

                        ' The export does not go through the viewer, so the date parameters are
                        ' set again on the report's own parameter definitions.
                        Dim myParameterFields As ParameterFieldDefinitions = _
                            Rpt_Option.DataDefinition.ParameterFields

                        Dim F1, F2 As ParameterFieldDefinition
                        Dim F1CurrValues, F2CurrValues As ParameterValues
                        'Fill First Parameter to rpt
                        F1 = myParameterFields("v_dtfrom")
                        F1CurrValues = F1.CurrentValues

                        Dim F1ParmValue As New ParameterDiscreteValue
                        F1ParmValue.Value = MySqlDateTime(Dt_From.Value)

                        F1CurrValues.Add(F1ParmValue)
                        ' ApplyCurrentValues writes the added discrete value back into the
                        ' design's v_dtfrom definition.
                        F1.ApplyCurrentValues(F1CurrValues)

                        F2 = myParameterFields("v_dtto")
                        F2CurrValues = F2.CurrentValues
                        Dim F2ParmValue As New ParameterDiscreteValue
                        F2ParmValue.Value = MySqlDateTime(Dt_To.Value)
                        F2CurrValues.Add(F2ParmValue)
                        ' Both dates must be applied before Export, or the PDF would lack them.
                        F2.ApplyCurrentValues(F2CurrValues)

                        Dim diskOpts As New DiskFileDestinationOptions()
                        Dim Crf As New PdfRtfWordFormatOptions
                        Dim fileWtsap, ftppath, flname As String
                        Dim ApplicationPath As String

                        ' The file name joins Tag, company, fiscal year, user and a random token.
                        ' For example, "12-1-5-3-" is followed by 32 hex digits and ".pdf", so
                        ' repeated sends by the same user never reuse a name.
                        fileWtsap = Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & "-" & NewFileToken() & ".pdf"
                        ApplicationPath = Application.StartupPath
                        ' The PDF is written to Application.StartupPath. This one path is both the
                        ' export target and the file read for upload.
                        flname = ApplicationPath & "\" & fileWtsap
                        diskOpts.DiskFileName = flname
                        ftppath = flname
                        ' The link sent to the recipient is FilesLink_Url plus "reports/" and the
                        ' file name, while the upload goes to FilesFtp_Url plus the name. These
                        ' settings must lead to the same stored file for the link to open.
                        Dim PdfLink As String = My.Settings.FilesLink_Url & "reports/" & fileWtsap

                        ' The viewer's SelectionFormula does not apply to a direct export, so the
                        ' per-user restriction is set on the report itself.
                        Rpt_Option.RecordSelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                        Dim CrExportOptions As ExportOptions
                        CrExportOptions = Rpt_Option.ExportOptions
                        With CrExportOptions
                            .ExportDestinationType = ExportDestinationType.DiskFile
                            .ExportFormatType = ExportFormatType.PortableDocFormat
                            .DestinationOptions = diskOpts
                            .FormatOptions = Crf
                        End With
                        ' Export writes the PDF synchronously, and the file has to exist before
                        ' ReadAllBytes below.
                        Rpt_Option.Export()

                        '-- upload form local to FTP Server....
                        Dim OpenReq As FtpWebRequest = CType(WebRequest.Create(My.Settings.FilesFtp_Url & fileWtsap), FtpWebRequest)
                        OpenReq.Credentials = New NetworkCredential(My.Settings.FilesReportsFtp_User, My.Settings.FilesReportsFtp_Password)
                        OpenReq.Method = Net.WebRequestMethods.Ftp.UploadFile
                        ' The whole file is read into memory and written to the request stream in
                        ' one call.
                        Dim FileBytes() As Byte = IO.File.ReadAllBytes(ftppath)
                        Dim UploadStream As IO.Stream = OpenReq.GetRequestStream()
                        Try
                            UploadStream.Write(FileBytes, 0, FileBytes.Length)
                        Finally
                            ' Closing the stream in Finally releases it even when Write throws.
                            UploadStream.Close()
                            UploadStream.Dispose()
                        End Try

                        ' Only WA_api_TypeId 1 sends a message, passing the link, the number,
                        ' WA_api_Param1 and "DocSender" to Whatsapp_Doc2. Any other type id
                        ' uploads the file and sends nothing.
                        Select Case WA_api_TypeId
                            Case 1
                                Whatsapp_Doc2(PdfLink, phoneNumber, WA_api_Param1, "DocSender")
                        End Select
                End Select

            ' Case 21 uses the WithPound designs, with the same two-button branching as case 20.
            ' Its location id depends on the panel's visibility again.
            Case 21

                Tmp_RptViewer_ParaFields = New ParameterFields

                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtfrom"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_From.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                'Second Param
                Tmp_AddPara2RptViewer = New ParameterField
                Tmp_AddDiscreteValue2Param = New ParameterDiscreteValue
                Tmp_AddPara2RptViewer.ParameterFieldName = "v_dtto"
                Tmp_AddDiscreteValue2Param.Value = MySqlDateTime(Dt_To.Value)
                Tmp_AddPara2RptViewer.CurrentValues.Add(Tmp_AddDiscreteValue2Param)
                Tmp_RptViewer_ParaFields.Add(Tmp_AddPara2RptViewer)
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Tmp_RptViewer_ParaFields
                If Cmb_WithValue.Text = "No" Or Cmb_WithValue.Text = "" Then
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithDecimals_WithPound
                Else 'With Values
                    Rpt_Option = New Dsr_LedgerStkMultiWithoutSerial_Landscape_WithDecimalsAndRates_WithPound
                End If

                getSelectedItems(Tvw_COA)
                If SelectedItems = "" Then MsgBox("Please select atleast one article", vbOKOnly) : sender.Enabled = True : Exit Sub
                Cmd_StkLedgerSerial = New MySqlCommand("proc_stkLedgerSerial_v3", conn)
                Cmd_StkLedgerSerial.CommandType = CommandType.StoredProcedure
                Cmd_StkLedgerSerial.CommandTimeout = 0
                v_companyid = Cmd_StkLedgerSerial.Parameters.Add("v_companyid", MySqlDbType.Int16)
                v_fiscalyearid = Cmd_StkLedgerSerial.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                v_locationid = Cmd_StkLedgerSerial.Parameters.Add("v_LocationId", MySqlDbType.Int16)
                v_itemid = Cmd_StkLedgerSerial.Parameters.Add("v_itemid", MySqlDbType.Text)
                v_serial = Cmd_StkLedgerSerial.Parameters.Add("v_serial", MySqlDbType.String)
                v_dt_from = Cmd_StkLedgerSerial.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                v_dt_to = Cmd_StkLedgerSerial.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                v_InsertIntoTempTable = Cmd_StkLedgerSerial.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                v_UserId = Cmd_StkLedgerSerial.Parameters.Add("v_UserId", MySqlDbType.Int16)
                v_stocksTable_Name = Cmd_StkLedgerSerial.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
                v_ShowValue = Cmd_StkLedgerSerial.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                v_companyid.Value = Company_Id
                v_fiscalyearid.Value = FiscalYear_id
                ' Case 20 always took the combo's location; this case falls back to 0 when the
                ' panel is hidden.
                v_locationid.Value = IIf(Me.Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                v_itemid.Value = SelectedItems
                v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
                v_dt_from.Value = MySqlDateTime(Dt_From.Value)
                v_dt_to.Value = MySqlDateTime(Dt_To.Value)
                v_InsertIntoTempTable.Value = 1
                v_UserId.Value = CurrentUser_Id
                v_stocksTable_Name.Value = StocksTable_Name
                v_ShowValue.Value = Cmb_WithValue.SelectedIndex
                Cmd_StkLedgerSerial.ExecuteNonQuery()
                '-----------------------Store Location Wise Filterr 
                If Tmp_STR.Length > 0 And Tlp_Location_n.Visible Then
                    ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Tmp_STR & ")")
                End If

                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Option
                Frm_PrintPreview.MdiParent = mdiMain
                ' Same split as case 20: preview for Cmd_ShowResults, PDF export and send for
                ' Cmd_WA.
                Select Case sender.name
                    Case "Cmd_ShowResults"
                        Frm_PrintPreview.Show()
                    Case "Cmd_WA"
' The prompt repeats until check4validnumber accepts the input or the prompt is cancelled.
relookwtsapno2:
                        Dim phoneNumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
                        ' A cancelled or empty number ends the run here without exporting.
                        If phoneNumber = "" Then sender.Enabled = True : Exit Sub
                        If check4validnumber(phoneNumber) = False Then GoTo relookwtsapno2

                        ' Parameters go onto the report's own definitions because the viewer is
                        ' bypassed.
                        Dim myParameterFields As ParameterFieldDefinitions = _
                            Rpt_Option.DataDefinition.ParameterFields

                        Dim F1, F2 As ParameterFieldDefinition
                        Dim F1CurrValues, F2CurrValues As ParameterValues
                        'Fill First Parameter to rpt
                        F1 = myParameterFields("v_dtfrom")
                        F1CurrValues = F1.CurrentValues

                        Dim F1ParmValue As New ParameterDiscreteValue
                        F1ParmValue.Value = MySqlDateTime(Dt_From.Value)

                        F1CurrValues.Add(F1ParmValue)
                        F1.ApplyCurrentValues(F1CurrValues)

                        F2 = myParameterFields("v_dtto")
                        F2CurrValues = F2.CurrentValues
                        Dim F2ParmValue As New ParameterDiscreteValue
                        F2ParmValue.Value = MySqlDateTime(Dt_To.Value)
                        F2CurrValues.Add(F2ParmValue)
                        F2.ApplyCurrentValues(F2CurrValues)

                        Dim diskOpts As New DiskFileDestinationOptions()
                        Dim Crf As New PdfRtfWordFormatOptions
                        Dim fileWtsap, ftppath, flname As String
                        Dim ApplicationPath As String

                        ' The file name is built the same way as in case 20, so it is unique per
                        ' send.
                        fileWtsap = Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & "-" & NewFileToken() & ".pdf"
                        ApplicationPath = Application.StartupPath
                        flname = ApplicationPath & "\" & fileWtsap
                        diskOpts.DiskFileName = flname
                        ftppath = flname
                        Dim PdfLink As String = My.Settings.FilesLink_Url & "reports/" & fileWtsap

                        ' Without this formula, the export would include every user's rows in
                        ' tmp_stkledgerserial.
                        Rpt_Option.RecordSelectionFormula = "{tmp_stkledgerserial.user_Id}=" & CurrentUser_Id
                        Dim CrExportOptions As ExportOptions
                        CrExportOptions = Rpt_Option.ExportOptions
                        With CrExportOptions
                            .ExportDestinationType = ExportDestinationType.DiskFile
                            .ExportFormatType = ExportFormatType.PortableDocFormat
                            .DestinationOptions = diskOpts
                            .FormatOptions = Crf
                        End With
                        ' The file exists locally once Export returns, and the upload reads it
                        ' from that path.
                        Rpt_Option.Export()

                        '-- upload form local to FTP Server....
                        Dim OpenReq As FtpWebRequest = CType(WebRequest.Create(My.Settings.FilesFtp_Url & fileWtsap), FtpWebRequest)
                        OpenReq.Credentials = New NetworkCredential(My.Settings.FilesReportsFtp_User, My.Settings.FilesReportsFtp_Password)
                        OpenReq.Method = Net.WebRequestMethods.Ftp.UploadFile
                        Dim FileBytes() As Byte = IO.File.ReadAllBytes(ftppath)
                        ' The request stream is opened only after the file bytes are read.
                        Dim UploadStream As IO.Stream = OpenReq.GetRequestStream()
                        Try
                            UploadStream.Write(FileBytes, 0, FileBytes.Length)
                        Finally
                            UploadStream.Close()
                            UploadStream.Dispose()
                        End Try

                        ' As in case 20, only API type 1 sends the link.
                        Select Case WA_api_TypeId
                            Case 1
                                Whatsapp_Doc2(PdfLink, phoneNumber, WA_api_Param1, "DocSender")
                        End Select
                End Select

        End Select

        ' Reached after every case, including unmatched print types and the WhatsApp path, and
        ' re-enables whichever button started the run.
        sender.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns a random lowercase hex token for the exported file name. It is Shared and uses no
    ''' form state.
    ''' </summary>
    Private Shared Function NewFileToken() As String
        ' An upper bound of 15 gives 16 bytes in Visual Basic, which makes a 32-character token.
        Dim TokenBytes(15) As Byte
        ' Using disposes the cryptographic random number provider once the bytes are filled.
        Using Rng As New RNGCryptoServiceProvider()
            Rng.GetBytes(TokenBytes)
        End Using
        ' BitConverter renders the bytes as uppercase hex pairs separated by dashes. Removing the
        ' dashes and lowering the case turns bytes 0A FF, written "0A-FF", into "0aff".
        Return BitConverter.ToString(TokenBytes).Replace("-", "").ToLowerInvariant()
    End Function


End Class

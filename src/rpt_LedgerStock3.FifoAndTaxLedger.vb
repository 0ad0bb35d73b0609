' Three procedures fill per-user temporary tables on the shared MySQL connection and, in two of
' them, pass a Crystal report to the shared preview form. Update_StockLedger_FIFO_V3 runs a stored
' procedure and copies its rows from tmp_stkledgerserial into tmp_stkledgerfifo. It then matches
' each item's negative quantities against positive rows in date order and re-costs what is left.
' Process_StockLedger_Rice_V3 and Setup_Ledger_Tax set the report date parameters, run their
' procedures and limit the report to CurrentUser_Id with a selection formula. All three call
' getSelectedItems first and stop with a message when no item is checked.
Imports CrystalDecisions.Shared

Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib.Barcode
Imports MySql.Data.MySqlClient
Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Shows no report; it leaves the current user's FIFO rows in tmp_stkledgerfifo. Sender is
    ''' late-bound, so any control with an Enabled property can be passed.
    ''' </summary>
    Private Sub Update_StockLedger_FIFO_V3(ByVal Sender As System.Object)

        Dim d1 As Object = Now
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' Rebuilds SelectedItems from the checked item nodes as a comma list, for example "5,9";
        ' it stays empty when nothing is checked.
        getSelectedItems(Tvw_COA)

        If SelectedItems = "" Then
            MsgBox("Please select atleast one article")
            ' Sender is re-enabled here before the early return.
            Sender.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Dim cmd2 As MySqlCommand
        cmd2 = New MySqlCommand("proc_stkLedgerFIFO_v3", conn)

        cmd2.CommandType = CommandType.StoredProcedure
        ' A timeout of 0 lets the procedure run with no time limit.
        cmd2.CommandTimeout = 0
        Dim vcompanyid1 As Object = cmd2.Parameters.Add("v_companyid", MySqlDbType.Int16)
        Dim vfiscalyearid As Object = cmd2.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
        Dim vlocationid As Object = cmd2.Parameters.Add("v_LocationId", MySqlDbType.Int16)
        Dim vitemid As Object = cmd2.Parameters.Add("v_itemid", MySqlDbType.Text)
        Dim vserial As Object = cmd2.Parameters.Add("v_serial", MySqlDbType.String)
        Dim vdt_from As Object = cmd2.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        Dim vdt_to As Object = cmd2.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim vinserintotemptable As Object = cmd2.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        Dim vuserid As Object = cmd2.Parameters.Add("v_UserId", MySqlDbType.Int16)
        Dim vstockstable_name As Object = cmd2.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
        Dim vShowValue As Object = cmd2.Parameters.Add("v_ShowValue", MySqlDbType.Int16)

        vcompanyid1.Value = Company_Id
        vfiscalyearid.Value = FiscalYear_id

        ' The single-location id is sent only while that panel is visible; otherwise 0 is passed.
        vlocationid.Value = IIf(Tlp_Location.Visible = True, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
        vitemid.Value = SelectedItems
        ' A serial filter is passed only when Serialized_Inventory is nonzero, and an empty string
        ' otherwise.
        vserial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
        ' The range starts at 1901-01-01 so that all earlier receipts and issues reach the FIFO
        ' matching; Dt_From is applied only after matching, when fully used older receipts are
        ' deleted.
        vdt_from.Value = "1901-01-01"
        vdt_to.Value = MySqlDateTime(Dt_To.Value)
        ' The code after this call reads this user's rows from tmp_stkledgerserial.
        vinserintotemptable.Value = 1
        vuserid.Value = CurrentUser_Id
        vstockstable_name.Value = StocksTable_Name
        vShowValue.Value = Cmb_WithValue.SelectedIndex
        cmd2.ExecuteNonQuery()

        '*******************************************

        Dim Location2 As String = ""
        If Tlp_Location_n.Visible = True Then
            ' Builds a comma list of checked location ids; checking 3 and 7 gives "3,7".
            For Each item_ In Lst_Location_n.CheckedItems
                Location2 = IIf(Len(Location2) = 0, item_("customertype_id").ToString, Location2 & "," & item_("customertype_id").ToString)
            Next

        End If

        If Location2.Length > 0 And Tlp_Location_n.Visible Then
            ' Runs only when at least one location is checked, so an empty list never produces an
            ' empty "not in ()" clause.
            Common.ExecuteQuery("delete from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " and locationd_id not in (" & Location2 & ")")
        End If


        Application.DoEvents()
        ' Clears this user's earlier FIFO rows so that the copy below does not duplicate them.
        ExecuteQuery("delete from tmp_stkledgerfifo where user_id=" & CurrentUser_Id)

        ' QtyC becomes Qty_Received, CostC becomes Cost, and q_id becomes seq_id.
        ExecuteQuery("insert into tmp_stkledgerfifo (saletaxd_id,locationD_id,Item_id,Serial,Dated,Vouchertype_Id,Display_id,customer_id,customer_name,Attrib1,Attrib2,Attrib3,Attrib4,Attrib5,Qty_Received,Cost,User_Id,seq_id,Currency_Id) select  saletaxd_id,locationD_id,Item_id,Serial,Dated,Vouchertype_Id,Display_id,customer_id,customer_name,Attrib1,Attrib2,Attrib3,Attrib4,Attrib5,QtyC,CostC,User_Id,q_id,Currency_Id " & _
                     "from tmp_stkledgerserial where tmp_stkledgerserial.user_id=" & CurrentUser_Id)

        ' Items are read with the combo box company and year, while the procedure above received
        ' Company_Id and FiscalYear_id.
        Dim Item As DataSet = MyDataSet("select item_id,item_name from items where vouchertype_id in (" & Item_VoucherTypeId & ") and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue, "items")

        For i3 = 0 To Item.Tables(0).Rows.Count - 1

            Application.DoEvents()
            Dim QtyBalance As Decimal = 0

            ' Each item's rows start matching from zero issued.
            ExecuteQuery("update tmp_stkledgerfifo set Qty_Issued=0 where Item_id=" & Item.Tables(0).Rows(i3).Item(0) & " and user_id=" & CurrentUser_Id)

            ' Total issued quantity is the sum of the absolute values of the negative rows; ifnull
            ' returns 0 when there are none.
            Dim dset1 As DataSet = MyDataSet("select ifnull(sum(abs(Qty_Received)),0) from tmp_stkledgerfifo where item_id=" & Item.Tables(0).Rows(i3).Item(0) & " and Qty_Received<0" & " and user_id=" & CurrentUser_Id, "tmp_stkledgerfifo")

            If dset1.Tables(0).Rows.Count > 0 Then
                QtyBalance = dset1.Tables(0).Rows(0).Item(0)
            End If

            Dim dset2 As DataSet = MyDataSet("select * from tmp_stkledgerfifo where Item_id=" & Item.Tables(0).Rows(i3).Item(0) & " and Qty_Received>0 " & " and user_id=" & CurrentUser_Id & " order by dated ", "tmp_stkledgerfifo")

            ' Receipts are used in date order. With issues of 15 and receipts of 10, 8 and 4, the
            ' first row gets 10 issued and the balance becomes 5. The second row gets 5 and the
            ' balance becomes -3, so the loop exits and the third row keeps 0.
            For i1 = 0 To dset2.Tables(0).Rows.Count - 1
                If QtyBalance > 0 Then

                    ExecuteQuery("update tmp_stkledgerfifo set Qty_Issued=" & IIf(dset2.Tables(0).Rows(i1).Item("Qty_Received") <= QtyBalance, dset2.Tables(0).Rows(i1).Item("Qty_Received"), QtyBalance) & " where Primary_Id=" & dset2.Tables(0).Rows(i1).Item("Primary_Id"))
                    ' The full receipt is subtracted even when it exceeds the balance; the
                    ' negative result ends the loop on the next row.
                    QtyBalance = QtyBalance - dset2.Tables(0).Rows(i1).Item("Qty_Received")
                Else
                    Exit For
                End If
            Next

        Next

        ' Once matching is done, the issue rows are removed and only receipt rows with their
        ' issued amounts remain.
        ExecuteQuery("delete from tmp_stkledgerfifo where user_id=" & CurrentUser_Id & " and Qty_Received<0")
        ' A receipt dated before Dt_From is dropped only when fully issued. A receipt of 10 with
        ' 10 issued is deleted; one with 5 issued stays as opening stock.
        ExecuteQuery("delete from tmp_stkledgerfifo where user_id=" & CurrentUser_Id & " and Qty_Received-Qty_Issued=0 and dated<'" & MySqlDateTime(Dt_From.Value) & "'")

        ' Rows with customer_id 0 take their rate from items_opening, matched on saletaxd_id. All
        ' other rows take RateAfterValueAddition from saletax_d.
        ExecuteQuery("update tmp_stkledgerfifo set cost=(select rate from items_opening where itemsopening_id=saletaxd_id) where customer_id=0 and user_id=" & CurrentUser_Id)

        ExecuteQuery("update tmp_stkledgerfifo set cost=(select RateAfterValueAddition from saletax_d where saletax_d.saletaxd_id=tmp_stkledgerfifo.saletaxd_id ) where customer_id<>0 and user_id=" & CurrentUser_Id)


        Dim d2 As Object = Now
        Me.Cursor = Cursors.Default
    End Sub



    ''' <summary>
    ''' Rpt is late-bound and becomes the viewer's report source. The procedure gets zero for
    ''' location, item, crop and brand, and the deletes afterwards narrow the user's rows.
    ''' </summary>
    Private Sub Process_StockLedger_Rice_V3(ByVal Rpt As Object)
        Dim Rpt1 As Object = Nothing

        Dim pfield1 As CrystalDecisions.Shared.ParameterField
        Dim pfields1 As CrystalDecisions.Shared.ParameterFields
        Dim PValue1_To As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim Location2 As String = ""
        If Tlp_Location_n.Visible = True Then
            For Each item_ In Lst_Location_n.CheckedItems
                Location2 = IIf(Len(Location2) = 0, item_("customertype_id").ToString, Location2 & "," & item_("customertype_id").ToString)
            Next

        End If

        ' The v_dtto parameter is set on the viewer before the item check, so it changes even when
        ' the method returns early.
        pfields1 = New ParameterFields
        pfield1 = New ParameterField
        PValue1_To = New CrystalDecisions.Shared.ParameterDiscreteValue
        pfield1.ParameterFieldName = "v_dtto"
        PValue1_To.Value = MySqlDateTime(Dt_To.Value)
        pfield1.CurrentValues.Add(PValue1_To)
        pfields1.Add(pfield1)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pfields1

        getSelectedItems(Tvw_COA)

        If SelectedItems = "" Then
            MsgBox("Please select atleast one article")
            Exit Sub
        End If

        Dim cmd2 As MySqlCommand
        cmd2 = New MySqlCommand("proc_stkRiceLedger", conn)
        cmd2.CommandType = CommandType.StoredProcedure
        cmd2.CommandTimeout = 0
        Dim vsuserid As Object = cmd2.Parameters.Add("v_user_id", MySqlDbType.Int16)
        Dim vscompanyid As Object = cmd2.Parameters.Add("v_company_id", MySqlDbType.Int16)
        Dim vsfiscalyearid As Object = cmd2.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int16)
        Dim vslocationid As Object = cmd2.Parameters.Add("v_location_id", MySqlDbType.Int16)
        Dim vsitemid As Object = cmd2.Parameters.Add("v_item_id", MySqlDbType.Text)
        Dim v_crop_id As Object = cmd2.Parameters.Add("v_crop_id", MySqlDbType.Int16)
        Dim v_brand_id As Object = cmd2.Parameters.Add("v_brand_id", MySqlDbType.Int16)

        vsuserid.Value = CurrentUser_Id
        vscompanyid.Value = Cmb_Companies.SelectedValue
        vsfiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        ' Location and article filtering is done by the deletes after the procedure call, not by
        ' these parameters.
        vslocationid.Value = 0
        vsitemid.Value = 0
        v_crop_id.Value = 0
        v_brand_id.Value = 0

        cmd2.ExecuteNonQuery()

        If Location2.Length > 0 And Tlp_Location_n.Visible Then
            ' Rows whose location was not checked are removed; this runs only when at least one
            ' location is checked.
            Common.ExecuteQuery("delete from tmp_stkriceledger where user_id=" & CurrentUser_Id & " and location_id not in (" & Location2 & ")")
        End If

        ' The single-location filter applies only while the multi-location panel is hidden and the
        ' combo holds an id above 0.
        If MyConvertToDecimal(SlcMultiCombo_Location.MyId) > 0 And Tlp_Location_n.Visible = False Then
            ExecuteQuery("delete from tmp_stkriceledger where user_id=" & CurrentUser_Id & " and location_id not in (" & SlcMultiCombo_Location.MyId & ")")
        End If

        If SelectedItems.Length > 0 Then
            ' SelectedItems is not empty at this point, so only the checked articles are kept.
            Common.ExecuteQuery("delete from tmp_stkriceledger where user_id=" & CurrentUser_Id & " and article_id not in (" & SelectedItems & ")")
        End If

        Rpt1 = Rpt

        ' The temp table holds rows for every user, so the formula limits the report to this
        ' user's rows.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkriceledger.user_Id}=" & CurrentUser_Id
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt1
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub

    ''' <summary>
    ''' Sets both report dates, runs proc_stkLedgerSerial3 and then proc_stkLedgerSerial3_Tax, and
    ''' previews a report filtered on tmp_stkledgertax for the current user.
    ''' </summary>
    Private Sub Setup_Ledger_Tax(ByVal Rpt As Object)

        Dim Rpt1 As Object = Nothing
        Dim Xt_l22 As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim pfields1 As New CrystalDecisions.Shared.ParameterFields
        Dim pfield1 As CrystalDecisions.Shared.ParameterField

        Dim pfield2 As CrystalDecisions.Shared.ParameterField

        Dim PValue1 As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim PValue1_To As CrystalDecisions.Shared.ParameterDiscreteValue
        pfield1 = New CrystalDecisions.Shared.ParameterField
        PValue1 = New CrystalDecisions.Shared.ParameterDiscreteValue


        pfield1.ParameterFieldName = "v_dtfrom"
        PValue1.Value = MySqlDateTime(Dt_From.Value)
        pfield1.CurrentValues.Add(PValue1)
        pfields1.Add(pfield1)

        pfield2 = New CrystalDecisions.Shared.ParameterField
        PValue1_To = New CrystalDecisions.Shared.ParameterDiscreteValue


        pfield2.ParameterFieldName = "v_dtto"
        PValue1_To.Value = MySqlDateTime(Dt_To.Value)
        pfield2.CurrentValues.Add(PValue1_To)
        pfields1.Add(pfield2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pfields1

        Rpt1 = Rpt

        Dim cmd2 As MySqlCommand
        cmd2 = New MySqlCommand("proc_stkLedgerSerial3", conn)
        cmd2.CommandType = CommandType.StoredProcedure
        Dim vslocationid As Object = cmd2.Parameters.Add("v_LocationId", MySqlDbType.Int64)
        ' The location is sent only while the single-location panel is visible; otherwise 0 is
        ' sent.
        vslocationid.Value = IIf(Tlp_Location.Visible = True, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)

        getSelectedItems(Tvw_COA)

        If SelectedItems = "" Then
            MsgBox("Please select atleast one article")
            ' Cmd_ShowResults is re-enabled here before the early return.
            Cmd_ShowResults.Enabled = True
            Exit Sub
        End If


        Dim vsitemid As Object = cmd2.Parameters.Add("v_itemid", MySqlDbType.Text)
        vsitemid.Value = SelectedItems
        Dim vsserial As Object = cmd2.Parameters.Add("v_serial", MySqlDbType.Text)
        ' The serial is sent as typed, whatever Serialized_Inventory holds.
        vsserial.Value = Txt_Serial.Text
        Dim vsdt_to As Object = cmd2.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        vsdt_to.Value = MySqlDateTime(Dt_To.Value)
        Dim vsdt_from As Object = cmd2.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        vsdt_from.Value = MySqlDateTime(Dt_From.Value)
        Dim vsInserIntoTempTable As Object = cmd2.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        vsInserIntoTempTable.Value = 1
        Dim vsUserid As Object = cmd2.Parameters.Add("v_UserId", MySqlDbType.Int64)
        vsUserid.Value = CurrentUser_Id
        cmd2.CommandTimeout = 0
        cmd2.ExecuteNonQuery()

        Dim cmd22 As MySqlCommand
        cmd22 = New MySqlCommand("proc_stkLedgerSerial3_Tax", conn)
        cmd22.CommandType = CommandType.StoredProcedure
        ' The vslocationid variable is reused here for the second command's only parameter, the
        ' user id.
        vslocationid = cmd22.Parameters.Add("v_UserId", MySqlDbType.Int64)
        vslocationid.Value = CurrentUser_Id
        cmd22.CommandTimeout = 0
        cmd22.ExecuteNonQuery()

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkledgertax.user_Id}=" & CurrentUser_Id

        ' The report must contain text objects with these exact names, or the lookup fails; their
        ' text is set to PrintText1 and PrintText2.
        Xt_l22 = Rpt1.ReportDefinition.ReportObjects.Item("Txt_Heading1")
        Xt_l22.Text = PrintText1

        Xt_l22 = Rpt1.ReportDefinition.ReportObjects.Item("Txt_Heading2")
        Xt_l22.Text = PrintText2

        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt1
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


End Class

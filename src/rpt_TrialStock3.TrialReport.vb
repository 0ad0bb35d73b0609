' Builds a stock trial report for a Crystal Reports form and either previews it or exports it as a
' PDF and sends it on. A stored procedure fills a per-user temporary table, either four-column
' with an opening date or closing-only. The code then trims and regroups that table's rows with
' SQL statements keyed on CurrentUser_Id. The report reads those rows through a selection formula
' on the same user id. Because the temporary tables are shared and separated only by user_id,
' every later step depends on the procedure having run first for the current user.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode.Codec
Imports System.Net


Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index chosen here is passed unchanged to the procedure as v_ShowValue.
    ''' </summary>
    Friend WithEvents Cmb_ShowValues As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Index 0 keeps all rows, 1 drops rows with a positive closing balance, and 2 drops rows with
    ''' a negative one; zero balances survive both filters.
    ''' </summary>
    Friend WithEvents Cmb_ShowNegPosAll As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Columns = 6 selects the four-column procedure and table and adds a from-date; any other
    ''' value uses the closing-only procedure and table, and Target "Print" previews while "WA"
    ''' exports and uploads.
    ''' </summary>
    Private Sub Process_StockTrial3_V3(ByVal Rpt As Object, ByVal With_CPL As Boolean, ByVal Columns As Integer, ByVal Target As String, Optional GroupByLocation As Boolean = True, Optional GroupByItemClass As Boolean = False, Optional LastSaleRate_Valuation As Boolean = False)

        Dim MyReport = Nothing
        Dim param As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim location_id As Long
        Dim _Where As String = ""
        If Tlp_Location_n.Visible = True Then
            ' Joins the checked ids into a comma list, for example checked ids 3 and 7 give "3,7",
            ' which is later used in a SQL "not in" clause.
            For Each List As Object In Lst_Location_n.CheckedItems
                _Where = IIf(Len(_Where) = 0, List("customertype_id").ToString, _Where & "," & List("customertype_id").ToString)
            Next

        End If


        Dim pCrms As New CrystalDecisions.Shared.ParameterFields()
        Dim pCrm As New CrystalDecisions.Shared.ParameterField()
        param = New CrystalDecisions.Shared.ParameterDiscreteValue()

        ' Passed to the viewer for the preview path; the WA path has to set the same value again
        ' on the report definition because export does not go through the viewer.
        pCrm.ParameterFieldName = "v_dtto"

        param.Value = MySqlDateTime(Dt_To.Value)
        pCrm.CurrentValues.Add(param)
        pCrms.Add(pCrm)

        Dim pCrm_from As CrystalDecisions.Shared.ParameterField
        Dim param_from As CrystalDecisions.Shared.ParameterDiscreteValue
        If Columns = 6 Then
            pCrm_from = New CrystalDecisions.Shared.ParameterField()
            param_from = New CrystalDecisions.Shared.ParameterDiscreteValue()

            pCrm_from.ParameterFieldName = "v_dtfrom"
            param_from.Value = MySqlDateTime(Dt_From.Value)
            pCrm_from.CurrentValues.Add(param_from)
            pCrms.Add(pCrm_from)
        End If


        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pCrms

        ' On the item tab an empty selection stops the method before anything runs, so no
        ' temporary rows are written.
        If Tab_Source.SelectedTab Is Tab_SelectItem Then
            getSelectedItems(Tvw_COA)
            If SelectedItems = "" Then
                MsgBox("Please select atleast one article")
                Exit Sub
            End If
        ElseIf Tab_Source.SelectedTab Is Tab_SelectParty Then
            getSelectedParties(Tvw_Party)
        End If
        Dim cmd As MySqlCommand
        If Columns = 6 Then
            cmd = New MySqlCommand("proc_stkTrial4Col_v3", conn)
        Else
            cmd = New MySqlCommand("proc_stkTrialClosingOnly_v3", conn)
        End If


        cmd.CommandType = CommandType.StoredProcedure
        ' Zero removes the command time limit, so a long procedure run blocks the form until it
        ' finishes.
        cmd.CommandTimeout = 0
        Dim v_companyid As Object = cmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
        Dim v_fiscalyearid As Object = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
        Dim v_LocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int64)
        Dim v_itemid As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text)
        Dim v_serial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
        Dim v_ShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
        Dim v_dt_to As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim v_InsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        Dim v_UserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
        Dim v_StocksTable_Name As Object = cmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.VarChar)
        Dim v_ShowValue As Object = cmd.Parameters.Add("v_ShowValue", MySqlDbType.Int16)

        v_companyid.Value = Cmb_Companies.SelectedValue
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue

        location_id = 0
        ' An empty or "0" location id means all locations; any other id string is implicitly
        ' converted to Long.
        If SlcMultiCombo_Location.MyId = "" Or SlcMultiCombo_Location.MyId = "0" Then
            location_id = 0
        Else
            location_id = SlcMultiCombo_Location.MyId
        End If

        v_LocationId.Value = location_id
        ' A single item id such as "12" is sent as is, but a list like "12,15" sends 0 so the
        ' procedure covers all items, and rows outside the list are deleted afterwards.
        v_itemid.Value = IIf(InStr(SelectedItems, ",") > 0, 0, SelectedItems)
        ' A serial filter is only sent when serialized inventory is enabled; otherwise an empty
        ' string is passed.
        v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
        v_ShowZeroBalance.Value = Cmb_ShowZeroBalanced.SelectedIndex
        v_dt_to.Value = MySqlDateTime(Dt_To.Value)
        ' Tells the procedure to write into the temporary table, which every following statement
        ' and the report itself read.
        v_InsertIntoTempTable.Value = 1
        v_UserId.Value = CurrentUser_Id
        v_StocksTable_Name.Value = StocksTable_Name
        v_ShowValue.Value = Cmb_ShowValues.SelectedIndex

        If Columns = 6 Then
            Dim v_dt_from As Object = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
            v_dt_from.Value = MySqlDateTime(Dt_From.Value)
        End If

        cmd.ExecuteNonQuery()

        If Columns = 6 Then
            ' Trims the procedure output to the selected items; this is what narrows the all-items
            ' run started when v_itemid was 0.
            If SelectedItems <> "" Then ExecuteQuery("delete from tmp_stktrial_4col where user_id=" & CurrentUser_Id & " and item_id not in (" & SelectedItems & ")")
        Else
            If SelectedItems <> "" Then ExecuteQuery("delete from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id & " and item_id not in (" & SelectedItems & ")")

            If LastSaleRate_Valuation Then
                ' Replaces CostC with the discounted price of the item's level-1 unit, taking one
                ' row via limit 1; an item with no such unit gets a null cost.
                ExecuteQuery("update tmp_stktrialclosingonly set CostC=(select items_unit.discounted_price from items_unit inner join items on items.item_id=items_unit.item_id where items_unit.item_id=tmp_stktrialclosingonly.item_id and level=1 limit 1 ) where tmp_stktrialclosingonly.user_Id=" & CurrentUser_Id)
            End If
        End If


        If Columns = 6 Then
            If Cmb_ShowNegPosAll.SelectedIndex = 0 Then
            ElseIf Cmb_ShowNegPosAll.SelectedIndex = 1 Then
                ExecuteQuery("delete from tmp_stktrial_4col where user_id=" & CurrentUser_Id & " and BalQtyC >0")
            ElseIf Cmb_ShowNegPosAll.SelectedIndex = 2 Then
                ExecuteQuery("delete from tmp_stktrial_4col where user_id=" & CurrentUser_Id & " and BalQtyC <0")
            End If
        Else
            If Cmb_ShowNegPosAll.SelectedIndex = 0 Then
            ElseIf Cmb_ShowNegPosAll.SelectedIndex = 1 Then
                ExecuteQuery("delete from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id & " and BalQtyC >0")
            ElseIf Cmb_ShowNegPosAll.SelectedIndex = 2 Then
                ExecuteQuery("delete from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id & " and BalQtyC <0")
            End If
        End If


        ' The location filter acts on the table that the chosen procedure filled.
        If _Where.Length > 0 And Tlp_Location_n.Visible Then
            ExecuteQuery("delete from " & IIf(Columns = 6, "tmp_stktrial_4col", "tmp_stktrialclosingonly") & " where user_id=" & CurrentUser_Id & " and locationd_id not in (" & _Where & ")")
        End If

        ' Collapses per-location rows into one row per item through the staging table, for example
        ' balances 10 and -4 at two locations give 6. AvgRateC and CostC are not aggregated, so
        ' they come from one of the grouped rows.
        If GroupByLocation = False Then
            ExecuteQuery("delete from tmp_stktrialclosingonly_1 where user_id=" & CurrentUser_Id)
            ExecuteQuery("insert into tmp_stktrialclosingonly_1 (Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id,unit_id, unit_name) " &
                         " select Item_id, item_name, ItemsCategory_id, sum(BalQtyC), sum(QtyC), AvgRateC, CostC, User_Id, Currency_Id, unit_id, unit_name " &
                         " from tmp_stktrialclosingonly where User_Id=" & CurrentUser_Id & " group by Item_id")

            ExecuteQuery("delete from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id)
            ExecuteQuery("insert into tmp_stktrialclosingonly (Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id,unit_id, unit_name) " &
                         " select Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id, unit_id, unit_name " &
                         " from tmp_stktrialclosingonly_1 where User_Id=" & CurrentUser_Id)
        End If
        ' Rolls items up to their head item, and the head item's id and name replace the
        ' originals. Because of the inner joins, items without a matching head item are left out.
        If GroupByItemClass Then
            ExecuteQuery("delete from tmp_stktrialclosingonly_1 where user_id=" & CurrentUser_Id)

            ExecuteQuery("insert into tmp_stktrialclosingonly_1 (Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id,unit_id, unit_name) " &
                         " select item_head.item_id, item_head.item_name, tmp_stktrialclosingonly.ItemsCategory_id, sum(tmp_stktrialclosingonly.BalQtyC), sum(tmp_stktrialclosingonly.QtyC), tmp_stktrialclosingonly.AvgRateC, tmp_stktrialclosingonly.CostC, tmp_stktrialclosingonly.User_Id, tmp_stktrialclosingonly.Currency_Id, tmp_stktrialclosingonly.unit_id, tmp_stktrialclosingonly.unit_name " &
                         " from tmp_stktrialclosingonly  inner join items on tmp_stktrialclosingonly.item_id=items.item_id " &
                         " inner join items item_head on item_head.item_id=items.head_Itemid  where tmp_stktrialclosingonly.User_Id=" & CurrentUser_Id & " group by items.head_Itemid ")

            ExecuteQuery("delete from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id)
            ExecuteQuery("insert into tmp_stktrialclosingonly (Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id,unit_id, unit_name) " &
                         " select Item_id, item_name, ItemsCategory_id, BalQtyC, QtyC, AvgRateC, CostC, User_Id, Currency_Id, unit_id, unit_name " &
                         " from tmp_stktrialclosingonly_1 where User_Id=" & CurrentUser_Id)
        End If


        If With_CPL Then

            ' Each row's BalQty_CPL is computed by ItemBal_CPL from its item id and closing
            ' balance and written back by row Id, issuing one update per row.
            Dim dt As DataSet = MyDataSet("select * from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id, "tmp_stktrialclosingonly")

            For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                ExecuteQuery("update tmp_stktrialclosingonly  set BalQty_CPL='" & ItemBal_CPL(dt.Tables(0).Rows(i)("Item_id"), dt.Tables(0).Rows(i)("BalQtyC")) & "' " &
                             " where id=" & dt.Tables(0).Rows(i)("Id"))
            Next

        End If

        ' Rpt is late-bound as Object, so the DataDefinition, RecordSelectionFormula and Export
        ' calls below are resolved at run time.
        MyReport = Rpt


        If Columns = 6 Then
            ' Limits the report to the current user's rows, since other users' rows share the same
            ' temporary table.
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrial_4col.user_Id}=" & CurrentUser_Id
        Else
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id
        End If


        ' Parameters were assigned before the source, so the viewer already has the dates when it
        ' loads the report.
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport

        Frm_PrintPreview.MdiParent = mdiMain

        Select Case Target
            Case "Print"
                Frm_PrintPreview.Show()
            Case "WA"
' Asks again until check4validnumber accepts the number or the prompt is cancelled.
go_WhatsappNo1:
                Dim WhatsAppNo As String
                WhatsAppNo = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
                If WhatsAppNo = "" Then Exit Sub
                If Not check4validnumber(WhatsAppNo) Then GoTo go_WhatsappNo1

                Dim pCrms1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
                Dim pCrm1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
                Dim crParameterValues As CrystalDecisions.Shared.ParameterValues
                Dim param1 As CrystalDecisions.Shared.ParameterDiscreteValue

                ' Export bypasses the viewer, so the date parameters are applied directly to the
                ' report's own parameter definitions.
                pCrms1 = MyReport.DataDefinition.ParameterFields
                pCrm1 = pCrms1.Item("v_dtto")
                crParameterValues = pCrm1.CurrentValues
                param1 = New CrystalDecisions.Shared.ParameterDiscreteValue()
                param1.Value = MySqlDateTime(Dt_To.Value)
                crParameterValues.Add(param1)
                pCrm1.ApplyCurrentValues(crParameterValues)

                If Columns = 6 Then
                    pCrm1 = pCrms1.Item("v_dtfrom")
                    crParameterValues = pCrm1.CurrentValues
                    param1 = New CrystalDecisions.Shared.ParameterDiscreteValue()
                    param1.Value = MySqlDateTime(Dt_From.Value)
                    crParameterValues.Add(param1)
                    pCrm1.ApplyCurrentValues(crParameterValues)
                End If

                Dim DestinationOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
                Dim formatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
                ' The file name combines the form Tag with company, fiscal year and user id, for
                ' example user 4 in company 1 and fiscal year 2 gives "<Tag>-1-2-4.pdf". A later
                ' run by the same user overwrites that file.
                Dim FileName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & ".pdf"
                Dim FullPath As String = Application.StartupPath & "\" & FileName
                DestinationOpts.DiskFileName = FullPath
                Dim FullPath_local = FullPath
                ' This is the link sent to the recipient; it is built from a separate settings
                ' value from the FTP upload address and must point to the same uploaded file.
                Dim ftp_url = My.Settings.FilesLink_Url & "dornemex_ftp/" & FileName

                If Columns = 6 Then
                    ' Set on the report object as well, because the viewer's selection formula
                    ' does not apply to a direct export.
                    MyReport.RecordSelectionFormula = "{tmp_stktrial_4col.user_Id}=" & CurrentUser_Id
                Else
                    MyReport.RecordSelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id
                End If


                Dim crReportExportOpt As CrystalDecisions.Shared.ExportOptions
                crReportExportOpt = MyReport.ExportOptions
                With crReportExportOpt
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOpts
                    .FormatOptions = formatOptions
                End With

                MyReport.Export()

                Dim requestFTP As FtpWebRequest = FtpWebRequest.Create(My.Settings.FilesFtp_Url & FileName)
                requestFTP.Credentials = New NetworkCredential(My.Settings.FilesFtp_User, My.Settings.FilesFtp_Password)
                requestFTP.Method = System.Net.WebRequestMethods.Ftp.UploadFile

                ' The whole exported PDF is read into memory and written to the FTP request stream
                ' in a single write.
                Dim fileContents As Byte() = IO.File.ReadAllBytes(FullPath_local)
                Using requestStream As IO.Stream = requestFTP.GetRequestStream()
                    requestStream.Write(fileContents, 0, fileContents.Length)
                    requestStream.Close()
                    requestStream.Dispose()
                End Using
                ' Fetching the response is what completes the FTP upload; the Using block only
                ' disposes it.
                Using responseFTP As FtpWebResponse = CType(requestFTP.GetResponse(), FtpWebResponse)
                End Using

                ' Only type 1 sends the uploaded file's link to the entered number; for any other
                ' type the file is uploaded but nothing is sent.
                Select Case WA_api_TypeId
                    Case 1
                        Whatsapp_Doc2(ftp_url, WhatsAppNo, WA_api_Param1, "Belralix")
                    Case Else
                End Select
        End Select

    End Sub

End Class

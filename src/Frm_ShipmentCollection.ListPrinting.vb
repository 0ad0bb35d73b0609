' Builds the shipment list report and the lookups behind it for the shipment collection form.
' Opening the shipper combo loads active customers for the selected fiscal year and company,
' narrowed by any typed text. Printing first checks that the current user holds the Print right
' for this voucher type, which is kept in the form's Tag. It then turns the search fields into a
' report selection formula through MakeCriteria_List and shows the chosen report in the shared
' preview form. A batch action reloads and saves every shipment of the current year and company in
' display order, and two helpers check raw values.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits without querying unless both the fiscal year and the company values are numeric,
    ''' because they are joined straight into the WHERE text.
    ''' </summary>
    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Shipper.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim sqlQry = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, " & _
        "customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id " & _
        "LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  " & _
        "WHERE customers.active=1 and customers.vouchertype_id=" & Shipper_VouchertypeId & " and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue


        Dim StringNames As String = ""
        ' The search clause is appended only when text was typed, so an empty box lists every
        ' matching customer. The one @FindText parameter serves the name, cell number and ref
        ' columns. The ORDER BY goes last so it follows any filter.
        Dim Sqlstr As MySqlCommand = New MySqlCommand(sqlQry & IIf(SlcMultiCombo_Shipper.MyText = "", StringNames, " and (Customer_name like @FindText or customer_cellno like @FindText or ref like @FindText)  ") & " order by customers.customer_name", Common.conn)
        ' Apostrophes are stripped and the text is wrapped in %, so LIKE matches anywhere. For
        ' example, typing Al gives %Al%. The parameter is added even when the clause is absent.
        Sqlstr.Parameters.AddWithValue("@FindText", "%" & Replace(SlcMultiCombo_Shipper.MyText, "'", "") & "%")


        Dim DAadap As New MySqlDataAdapter
        Dim Dt As New DataTable
        DAadap.SelectCommand = Sqlstr
        DAadap.Fill(Dt)
        ' The combo's table is replaced on every dropdown, so the list always follows the latest
        ' typed text.
        SlcMultiCombo_Shipper.Table = Dt
        SlcMultiCombo_Shipper.DisplayMember = "id"
        SlcMultiCombo_Shipper.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults.Click
        Dim rightsDb As DataSet
        ' Looks for a Print right row for this user on the voucher type in Me.Tag. The login name
        ' has its backslashes and quotes doubled before it is embedded in the SQL text.
        rightsDb = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        ' No rows means the user lacks the Print right, so nothing is built or shown.
        If rightsDb.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)
            ' The button stays disabled while the report is prepared and is re-enabled after the
            ' preview opens.
            Cmd_PrintResults.Enabled = False

            ' The viewer filters the report's records with the formula built from the search
            ' fields.
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()

            Dim rptDocument As Object = Nothing

            ' Only PrintType_Id 1 maps to a report. Any other value leaves rptDocument as Nothing,
            ' which then becomes the viewer's source.
            Select Case PrintType_Id
                Case 1
                    rptDocument = New Dsr_ShipmentsReport
            End Select
            Dim delStatus As String = ""
            ' Joins the names of the checked delivery statuses with ", ". For example, checked
            ' items A and B give "A, B".
            For Each Item In Lst_DelStatus_n.CheckedItems
                delStatus = IIf(Len(delStatus) = 0, Item("customertype_name").ToString(), delStatus & ", " & Item("customertype_name").ToString())
            Next
            Dim P_rtititle As String = ""

            ' Each title part starts with CR LF so it prints on its own line.
            P_rtititle = P_rtititle & IIf(Txt_IdFrom.Text = "", "", vbCr & vbLf & "From # " & Txt_IdFrom.Text)
            P_rtititle = P_rtititle & IIf(Txt_IdTo.Text = "", "", vbCr & vbLf & "To # " & Txt_IdTo.Text)

            P_rtititle = P_rtititle & IIf(Not Dt_From.Checked, "", vbCr & vbLf & "From date: " & Dt_From.Text)
            P_rtititle = P_rtititle & IIf(Not Dt_To.Checked, "", vbCr & vbLf & "To Date: " & Dt_To.Text)

            P_rtititle = P_rtititle & IIf(SlcMultiCombo_ShipperFind.MyText = "", "", vbCr & vbLf & "Party: " & SlcMultiCombo_ShipperFind.MyText & "(" & SlcMultiCombo_ShipperFind.MyId & ")")
            P_rtititle = P_rtititle & IIf(Txt_ConsigneeNameFind.Text = "", "", vbCr & vbLf & "Guest: " & Txt_ConsigneeNameFind.Text)
            ' Each delivery-status line needs its panel to be visible. These are the same checks
            ' MakeCriteria_List uses, so the title lines match the filters applied.
            P_rtititle = P_rtititle & IIf(MyConvertToDecimal(SlcMultiCombo_DelStatus.MyId) <> 0 And Tlp_DelStatus.Visible = True, vbCr & vbLf & "Delivery Status: " & SlcMultiCombo_DelStatus.MyText, "")
            P_rtititle = P_rtititle & IIf(delStatus <> "" And Tlp_DelStatus_n.Visible = True, vbCr & vbLf & "Delivery Status: " & delStatus & " ", "")


            Frm_PrintPreview.rpt_Viewer.ReportSource = rptDocument
            ' The preview opens as an MDI child of the main window.
            Frm_PrintPreview.MdiParent = mdiMain
            Frm_PrintPreview.Show()
            Cmd_PrintResults.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The formula always starts with the voucher type, and each filled field appends an " and ..."
    ''' condition, so an empty form filters by voucher type alone. Numeric text passes through
    ''' MyConvertToDecimal. Text fields use like with * wildcards after apostrophes are removed.
    ''' </summary>
    Private Function MakeCriteria_List() As String
        Dim ls_Desc As String = "{couriershipments.vouchertype_id}=" & Me.Tag & " "
        ' For example, From 10 and To 20 give {couriershipments.Display_id}>=10 and
        ' {couriershipments.Display_id}<=20.
        ls_Desc = ls_Desc & IIf(Txt_IdFrom.Text = "", "", " and {couriershipments.Display_id}>=" & MyConvertToDecimal(Txt_IdFrom.Text))
        ls_Desc = ls_Desc & IIf(Txt_IdTo.Text = "", "", " and {couriershipments.Display_id}<=" & MyConvertToDecimal(Txt_IdTo.Text))
        ls_Desc = ls_Desc & IIf(Cmb_FiscalYear.Text = "", "", " and {couriershipments.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue & " ")
        ls_Desc = ls_Desc & IIf(Cmb_Company.Text = "", "", " and {couriershipments.company_id}=" & Cmb_Company.SelectedValue & " ")

        ' Dates are written as Date (year,month,day) from the picker's value, so the formula does
        ' not depend on how the control displays the date.
        ls_Desc = ls_Desc & IIf(Dt_From.Checked, " and {couriershipments.dated} >= " & IIf(Dt_From.Checked, "Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ")", "'2001,01,01'"), "")
        ls_Desc = ls_Desc & IIf(Dt_To.Checked, " and {couriershipments.dated} <= " & IIf(Dt_To.Checked, "Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ")", "'2050-01-01'"), "")

        ' A shipper Id that converts to zero adds no condition.
        ls_Desc = ls_Desc & IIf(MyConvertToDecimal(SlcMultiCombo_ShipperFind.MyId) = 0, "", " and ({couriershipments.Shipper_id} = " & SlcMultiCombo_ShipperFind.MyId & " or {couriershipments.Shipper_id} = " & SlcMultiCombo_ShipperFind.MyId & " )")
        ls_Desc = ls_Desc & IIf(Txt_ConsigneeNameFind.Text = "", "", " and ({couriershipments.consignee_name} like '*" & Replace(Txt_ConsigneeNameFind.Text, "'", "") & "*')")
        ls_Desc = ls_Desc & IIf(Txt_ConsigneePhoneFind.Text = "", "", " and ({couriershipments.consignee_phone} like '*" & Replace(Txt_ConsigneePhoneFind.Text, "'", "") & "*')")
        ls_Desc = ls_Desc & IIf(Txt_PacketIdFind.Text = "", "", " and ({couriershipments.CollectPacket_Id} like '*" & Replace(Txt_PacketIdFind.Text, "'", "") & "*')")
        ls_Desc = ls_Desc & IIf(MyConvertToDecimal(Cmb_CourierCompanySentViaFind.SelectedValue) = 0, "", " and {couriershipments.CourierCompany_Id} = " & Cmb_CourierCompanySentViaFind.SelectedValue)
        ls_Desc = ls_Desc & IIf(Txt_CourierWeightFrom.Text = "", "", " and {couriershipments.CourierCompany_Wt}>=" & MyConvertToDecimal(Txt_CourierWeightFrom.Text))
        ls_Desc = ls_Desc & IIf(Txt_CourierWeightTo.Text = "", "", " and {couriershipments.CourierCompany_Wt}<=" & MyConvertToDecimal(Txt_CourierWeightTo.Text))

        ls_Desc = ls_Desc & IIf(Txt_CourierTrackingIdFind.Text = "", "", " and ({couriershipments.CourierTracking_Id} like '*" & Replace(Txt_CourierTrackingIdFind.Text, "'", "") & "*')")
        ls_Desc = ls_Desc & IIf(MyConvertToDecimal(Cmb_CourierCompanySentViaFind.SelectedValue) = 0, "", " and {couriershipments.CourierCompany_Id} = " & Cmb_CourierCompanySentViaFind.SelectedValue)


        Dim shipmentStatus As String = ""
        ' Joins the checked status ids with commas for an in (...) list. For example, ids 2 and 5
        ' give in (2,5).
        For Each Item In Lst_DelStatus_n.CheckedItems
            shipmentStatus = IIf(Len(shipmentStatus) = 0, Item("customertype_id").ToString(), shipmentStatus & "," & Item("customertype_id").ToString())
        Next
        ' The single-select status filter and the checked-list filter each apply only while their
        ' own panel is visible.
        ls_Desc = ls_Desc & IIf(MyConvertToDecimal(SlcMultiCombo_DelStatus.MyId) <> 0 And Tlp_DelStatus.Visible = True, " and {couriershipments.DeliveryStatus_Id} = " & MyConvertToDecimal(SlcMultiCombo_DelStatus.MyId) & "", "")
        ls_Desc = ls_Desc & IIf(shipmentStatus <> "" And Tlp_DelStatus_n.Visible = True, " and {couriershipments.DeliveryStatus_Id} in (" & shipmentStatus & ") ", "")
        Return ls_Desc
    End Function

    ''' <summary>
    ''' Calls Fill_All, Edit_trans and save_trans in that order for each shipment of this voucher
    ''' type, fiscal year and company, lowest display id first.
    ''' </summary>
    Private Sub Tb_AutoAddSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AutoAddSave.Click
        Dim DbMisc As DataSet
        DbMisc = MyDataSet("SELECT couriershipments.courierShipment_id " & _
                           " FROM couriershipments " & _
                           " left outer JOIN customer_type ON couriershipments.ShipmentType_Id = customer_type.customertype_id " & _
                           " left outer JOIN customers ON couriershipments.shipper_id = customers.customer_id " & _
                           " WHERE couriershipments.vouchertype_id = " & Me.Tag & " and couriershipments.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and couriershipments.company_id=" & Cmb_Company.SelectedValue & " order by couriershipments.display_id ASC", "couriershipments")
        If DbMisc.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To DbMisc.Tables(0).Rows.Count - 1
                Fill_All(DbMisc.Tables(0).Rows(i).Item("courierShipment_id"), 0, 0)
                Edit_trans()
                save_trans()
            Next

        End If

        ' This message appears even when no shipments were found.
        MsgBox("Finished Auto-Correction")
    End Sub

    Private Sub Tb_ImportFromExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ImportFromExcel.Click
        ' The success message shows only when Import_trans returns True. On False nothing is shown
        ' here.
        If Import_trans() Then
            MsgBox("Data-import done successfully", MsgBoxStyle.Information)
        End If
    End Sub

#Region "General usable functions"
    ''' <summary>
    ''' Returns False only for DBNull; every other value, Nothing included, counts as present.
    ''' </summary>
    Public Function validate_null(ByVal inp As Object) As Boolean
        If IsDBNull(inp) Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Checks text against a named kind of value. Any kind name not listed returns False.
    ''' </summary>
    Public Function validate_data(Inp As String, DataType As String) As Boolean
        Select Case DataType
            Case "String"
                If Inp.Length > 0 Then
                    Return True
                Else
                    Return False
                End If
            ' Accepts any numeric text, zero included.
            Case "ZeroNumeric"
                If IsNumeric(Inp) Then
                    Return True
                Else
                    Return False
                End If
            Case "NonZeroNumeric"
                ' The converted value must also be nonzero. For example, "0" gives False and "12"
                ' gives True.
                If IsNumeric(MyConvertToDecimal(Inp)) Then
                    If MyConvertToDecimal(Inp) <> 0 Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Case "Date"
                ' Accepts any text that VB can read as a date.
                If IsDate(Inp) Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                Return False
        End Select
    End Function
#End Region

End Class

' Builds the filter formula for a processed rice report and sets up the form's filters and print
' options. On load, the company and fiscal year combos are filled and preselected, and the date
' range is given defaults. Setup_VoucherType then reads one settings row, keyed by company, fiscal
' year and the voucher type id held in Me.Tag. That row decides which print buttons and filter
' panels show, and it sets fields such as baseTrans_VoucherType_Id. MakeCriteria_ProcessRice later
' puts that field into the formula along with the values of the filter controls. Users with the
' Setup right also get a grid listing every setting column and its stored value.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each optional filter adds one clause ending in "and", and the literal True closes the chain.
    ''' The formula is therefore valid whether no filters are set or all of them are, and fiscal
    ''' year, company and voucher type always apply.
    ''' </summary>
    Private Function MakeCriteria_ProcessRice() As String
        Dim str_Item As String
        Dim str_PartId As String
        Dim str_JobType As String
        Dim str_ProcessContId As String

        str_Item = ""
        ' Checked rows are joined with commas. For example, ids 3 and 7 give "3,7", which becomes
        ' "in [3,7]" below. With nothing checked the string stays empty and its clause is left
        ' out.
        For Each RowView1 In Lst_Item_n.CheckedItems
            ' The first id is taken alone and later ids are prefixed with a comma, so the list
            ' never starts with a separator.
            str_Item = IIf(Len(str_Item) = 0, RowView1.Item("item_id").ToString, str_Item & "," & RowView1.Item("item_id").ToString)
        Next

        str_JobType = ""
        For Each RowView1 In Lst_JobType_n.CheckedItems
            str_JobType = IIf(Len(str_JobType) = 0, RowView1.Item("item_id").ToString, str_JobType & "," & RowView1.Item("item_id").ToString)
        Next

        str_PartId = ""
        For Each RowView1 In Lst_Party_n.CheckedItems
            str_PartId = IIf(Len(str_PartId) = 0, RowView1.Item("customer_id").ToString, str_PartId & "," & RowView1.Item("customer_id").ToString)
        Next

        str_ProcessContId = ""
        For Each RowView1 In Lst_ProcessCont_n.CheckedItems
            str_ProcessContId = IIf(Len(str_ProcessContId) = 0, RowView1.Item("customer_id").ToString, str_ProcessContId & "," & RowView1.Item("customer_id").ToString)
        Next

        ' Invoice bounds apply only when the text is numeric. For example, "100" in Txt_InvFrom
        ' yields "{processrice.display_id} >= 100 and". Dates are split into year, month and day
        ' parts for the formula's Date function. A single combo choice and a checked list for the
        ' same field are both added and ANDed, so both must match.
        Return IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{processrice.display_id} >= " & Val(Txt_InvFrom.Text) & " and ") & _
        IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{processrice.display_id} <= " & Val(Txt_InvTo.Text) & " and ") & _
        IIf(Dt_From.Checked = True, "{processrice.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_From.Value) & ") and ", "") & _
        IIf(Dt_To.Checked = True, "{processrice.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_To.Value) & ") and ", "") & _
        IIf(SlcMultiCombo_Customer.MyId = "", "", "{processrice.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
        IIf(str_PartId = "", "", "{processrice.customer_id} in [" & str_PartId & "] and  ") & _
        IIf(SlcMultiCombo_JobType.MyId = "", "", "{processrice.process_jobtype_id} = " & SlcMultiCombo_JobType.MyId & " and  ") & _
        IIf(str_JobType = "", "", "{processrice.process_jobtype_id} in [" & str_JobType & "] and  ") & _
        IIf(SlcMultiCombo_ProcessCont.MyId = "", "", "{processrice.processingcont_id} = " & SlcMultiCombo_ProcessCont.MyId & " and  ") & _
        IIf(str_ProcessContId = "", "", "{processrice.processingcont_id} in [" & str_ProcessContId & "] and  ") & _
        "{processrice.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
        "{processrice.company_id} = " & Cmb_Companies.SelectedValue & " and  " & _
        "{processrice.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
        "True" 'MUST AT THE END - DONT REMOVE
    End Function

    ''' <summary>
    ''' The combos must be filled and preselected before the date queries and Setup_VoucherType,
    ''' because both read their selected values.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        ' When the session is bound to a fiscal year, the combo is locked to that year. Otherwise
        ' it starts on the global default and the user can change it.
        If Common.FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
        Else
            Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        End If

        If Common.Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            Common.ShowComboText(Cmb_Companies, Common.Company_Id)
        Else
            Common.ShowComboText(Cmb_Companies, Common.Global_CompanyId)
        End If

        ' The fiscal year's start and end dates are read only when a numeric year is selected.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim com As Object = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = com.ExecuteScalar

            com = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = com.ExecuteScalar
        End If
        ' Dt_To is then overwritten with one second before tomorrow's midnight, i.e. 23:59:59
        ' today, so the fiscal year's end date does not survive.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, (DateAdd(DateInterval.Day, 1, Today)))
        Setup_VoucherType()
    End Sub

    Private Sub Setup_VoucherType()
        ' Returns without work until the form is created and both combos hold numeric ids, since
        ' every query below puts those ids into its text.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        ' Looks up the current user's Setup right for the voucher type in Me.Tag. If no rights row
        ' matches, ExecuteScalar returns Nothing, which becomes 0 as an Integer, so the setup tab
        ' is hidden.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasSetupRight As Integer = cmd.ExecuteScalar

        If HasSetupRight = 0 Then
            Tb_Setup.Visible = False
        Else
            ' Holds the settings row for the chosen company, fiscal year and voucher type, if one
            ' exists.
            Dim SettingDs As DataSet = MyDataSet("select * from vouchertype_reportpurchaserice where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_reportpurchaserice")

            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            ' DESCRIBE returns one row per table column, with its name in "Field". Each column
            ' becomes a grid row pairing that name with the first settings row's value, or an
            ' empty string when no settings row exists.
            Dim ColumnsDs As DataSet = MyDataSet("DESCRIBE  vouchertype_reportpurchaserice", "vouchertype_reportpurchaserice")

            For I = 0 To ColumnsDs.Tables(0).Rows.Count - 1
                Dim ColumnsDr As DataRow = ColumnsDs.Tables(0).Rows(I)
                Dim Value As String = ""
                If SettingDs.Tables(0).Rows.Count > 0 Then
                    With SettingDs.Tables(0).Rows(0)
                        Value = .Item(ColumnsDr.Item("Field"))
                    End With
                End If
                Grd_Setup.Rows.Add(ColumnsDr.Item("Field"), Value)
                ColumnsDr = Nothing
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' The same settings row is read again, this time into the form's fields. If several rows
        ' match, the last one's values remain. If none match, the fields keep whatever values they
        ' held before.
        Dim com As New MySqlCommand("select * from vouchertype_reportpurchaserice where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim Ds As DataSet = New DataSet
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter
        Da.SelectCommand = com
        Da.Fill(Ds, "vouchertype_reportpurchaserice")

        For I = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(I)
                baseTrans_VoucherType_Id = .Item("baseTrans_VoucherType_Id")
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                Article_VoucherTypeId = .Item("Article_VoucherTypeId")
                PackingMaterial_VoucherTypeId = .Item("PackingMaterial_VoucherTypeId")
                CommissionAgent_VoucherTypeId = .Item("CommissionAgent_VoucherTypeId")
                LabourContractor_VoucherTypeId = .Item("LabourContractor_VoucherTypeId")
                UnloadingContractor_VoucherTypeId = .Item("UnloadingContractor_VoucherTypeId")
                OtherServicesCont_VoucherTypeId = .Item("OtherServicesCont_VoucherTypeId")
                Crop_VoucherTypeId = .Item("Crop_VoucherTypeId")
                Location_VoucherTypeId = .Item("Location_VoucherTypeId")
                Brand_VoucherTypeId = .Item("Brand_VoucherTypeId")
                PrintType1_Id = .Item("PrintType1_Id")
                PrintType2_Id = .Item("PrintType2_Id")
                PrintType3_Id = .Item("PrintType3_Id")
                CommissionAgent_Visible = .Item("CommissionAgent_Visible")
                LabourContractor_Visible = .Item("LabourContractor_Visible")
                UnloadingContractor_Visible = .Item("UnloadingContractor_Visible")
                OtherServicesCont_Visible = .Item("OtherServicesCont_Visible")
                gp_visible = .Item("gp_visible")
                vehicle_visible = .Item("vehicle_visible")
                blt_visible = .Item("blt_visible")
                location_visible = .Item("location_visible")
                crop_visible = .Item("crop_visible")
                brand_visible = .Item("brand_visible")
                bagtype_visible = .Item("bagtype_visible")
                remarks_visible = .Item("remarks_visible")
                ProcessCont_VoucherTypeId = .Item("ProcessCont_VoucherTypeId")
                ProcessCont_visible = .Item("ProcessCont_visible")
                ProcessJobType_visible = .Item("ProcessJobType_visible")
                ProcessJobType_VoucherTypeId = .Item("ProcessJobType_VoucherTypeId")
            End With

        Next
        ' A print type id of 0 hides its button. Each visibility flag shows its panel only when it
        ' equals 1; any other value hides it.
        Cmd_General.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_ItemWise.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_PartyWise.Visible = IIf(PrintType3_Id = 0, False, True)
        Tlp_CommissionAgent.Visible = IIf(CommissionAgent_Visible = 1, True, False)
        Tlp_LabourContractor.Visible = IIf(LabourContractor_Visible = 1, True, False)
        Tlp_UnloadingContractor.Visible = IIf(UnloadingContractor_Visible = 1, True, False)
        Tlp_OtherServicesCont.Visible = IIf(OtherServicesCont_Visible = 1, True, False)
        Tlp_GP.Visible = IIf(gp_visible = 1, True, False)
        Tlp_Vehicle.Visible = IIf(vehicle_visible = 1, True, False)
        Tlp_BLT.Visible = IIf(blt_visible = 1, True, False)
        Tlp_Location.Visible = IIf(location_visible = 1, True, False)
        Tlp_Crop.Visible = IIf(crop_visible = 1, True, False)
        Tlp_Brand.Visible = IIf(brand_visible = 1, True, False)
        Tlp_BagType.Visible = IIf(bagtype_visible = 1, True, False)
        Tlp_Remarks.Visible = IIf(remarks_visible = 1, True, False)
        Tlp_ProcessCont.Visible = IIf(ProcessCont_visible = 1, True, False)
    End Sub
End Class

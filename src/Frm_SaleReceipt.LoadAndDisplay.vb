' Loads one sale receipt voucher from MySQL and shows it on the form. Fill_Master builds the
' master query, adding columns and joins only when SchTrans_Visible, Job_Visible or
' Candidate_Visible is set, and fills ds_SaleReceipt. It then passes a row index to Fill_All.
' Fill_All checks the user's Search right, copies that row into the controls, runs extra lookups
' for job, candidate and tag text, and loads the detail grid. Fill_All relies on the same
' visibility flags, because columns such as Job_No, CandidateName and Entry_name exist only when
' the matching flag put them in the query.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Data
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VOucher_Id of -1 drops the id filter, so every receipt of this voucher type in the year and
    ''' company is returned. A FiscalYear_id or Companies_Id of 0 falls back to the value selected
    ''' in the matching combo. rowPosition picks which returned row Fill_All shows.
    ''' </summary>
    Public Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_id As Integer, ByVal Companies_Id As Integer)

        ' The voucher type filter comes from Me.Tag, so the form's Tag must hold a voucher type
        ' id. For example, with Job_Visible = 1 and the other two flags 0, the query adds Job_No,
        ' SubJob_No and the items and customer_jobs joins, but not Entry_name or CandidateName.
        sqlCmd_SaleReceipt = New MySqlCommand("SELECT SaleReceipt_m.*, customers.display_id as CustDisplay_Id,  customers.customer_name, customers.customer_address, customers.customer_cellno, customer_type.customertype_name, coa.coa_name " & IIf(SchTrans_Visible = 0, "", ",scheduled_trans_m.Entry_name ") & IIf(Job_Visible = 0, "", ",concat(customer_jobs.Display_Prefix,customer_jobs.Display_Id) as Job_No ,concat(items.item_name,' / ',items_head.item_name) as SubJob_No ") & IIf(Candidate_Visible = 0, "", ",CandidateName ") & "FROM salereceipt_m " & "LEFT OUTER JOIN coa ON coa.coa_id = salereceipt_m.Clearing_CoaId " & IIf(SchTrans_Visible = 0, "", "LEFT OUTER JOIN scheduled_trans_m ON scheduled_trans_m.SchTransM_Id = salereceipt_m.SchTransM_Id ") & "LEFT OUTER JOIN customers LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id ON salereceipt_m.customer_id = customers.customer_id " & IIf(Job_Visible = 0, "", " LEFT OUTER JOIN items  ON (salereceipt_m.SubJob_Id = items.item_id) LEFT OUTER JOIN items items_head ON (items.head_Itemid = items_head.item_id) LEFT OUTER JOIN customer_jobs ON (salereceipt_m.Job_Id = customer_jobs.CustomerJob_Id) ") & IIf(Candidate_Visible = 0, "", " LEFT OUTER JOIN oep_candidates  ON (salereceipt_m.candidate_Id = oep_candidates.candidate_Id) ") & "WHERE 1=1 " & " and SaleReceipt_m.vouchertype_id=(" & Me.Tag & ") " & IIf(VOucher_Id = -1, "", " and SaleReceipt_m.SaleReceiptm_id=" & VOucher_Id) & " and SaleReceipt_m.fiscalyear_id=" & IIf(FiscalYear_id = 0, Cmb_FiscalYear.SelectedValue, FiscalYear_id) & " and SaleReceipt_m.companies_id=" & IIf(Companies_Id = 0, Cmb_Company.SelectedValue, Companies_Id), conn)
        da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
        ' Reset drops the tables left by the previous call, so Tables(0) holds only this query's
        ' rows and not rows merged from an earlier fill.
        ds_SaleReceipt.Reset()
        da_SaleReceipt.Fill(ds_SaleReceipt, "SaleReceipt_m")
       
        ' Must run after the fill, because Fill_All reads only from ds_SaleReceipt.
        Fill_All(rowPosition)
        
    End Sub
    ''' <summary>
    ''' Shows row RowPosition of ds_SaleReceipt.Tables(0), and checks the Search right again on
    ''' every call before touching any control.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long) ' This is the lowest level of Filling
        ' Returns right_id only when this user holds a Search right for this voucher type. With no
        ' matching row, ExecuteScalar gives Nothing, which becomes 0 in AllowAccess, and ifnull
        ' turns a null right_id into 0 as well.
        Dim CmdRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", Common.conn)
        ' The user name is read from the login form's Txt_Id box.
        CmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim AllowAccess As Integer = CmdRights.ExecuteScalar
        If AllowAccess = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            ' No tables means no master fill has happened yet, so it returns without blanking the
            ' form.
            If ds_SaleReceipt.Tables.Count = 0 Then
                Exit Sub
            End If
            If ds_SaleReceipt.Tables(0).Rows.Count = 0 Then ' agr against koi bhi record ni hy tou All() blank kr do
                Blank_All()
                Exit Sub
            End If
            ' An index out of range blanks the form instead of throwing. For example, with 3 rows
            ' the valid indexes are 0 to 2, so RowPosition 3 goes to Blank_All.
            If RowPosition < 0 Then
                Blank_All()
                Exit Sub
            ElseIf RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1 Then
                Blank_All()
                Exit Sub
            End If
            Txt_Id.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("SaleReceiptm_id").ToString()
            ' CType to Long needs a non-null letterhead_id. The same holds for location_id,
            ' middleman_id, rep_id and currency_id below.
            ShowComboText(Cmb_LetterHead, CType(ds_SaleReceipt.Tables(0).Rows(RowPosition)("letterhead_id"), Long))
            ' Keeps the record's owner id in a form-level field, apart from the controls.
            RecordOwner_UserId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Owner_Id")
            Txt_DisplayId.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("display_id")
            Dt_SaleReceipt.Value = ds_SaleReceipt.Tables(0).Rows(RowPosition)("dated")
            Txt_Ref.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ref_no").ToString()
            If PartySearch_Visible = 1 Then
                ' A receipt with no matching customer shows 0 as the customer display id.
                Txt_CustId.Text = IIf(TypeOf (ds_SaleReceipt.Tables(0).Rows(RowPosition)("CustDisplay_Id")) Is DBNull, 0, ds_SaleReceipt.Tables(0).Rows(RowPosition)("CustDisplay_Id"))
                SlcMultiCombo_Customer.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_id")
                SlcMultiCombo_Customer.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_name")
                Txt_CustomerCellNo.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_cellno").ToString()
                Txt_CustomerDetail.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_address").ToString()
                Txt_CustType.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("customertype_name")
            End If
            If Job_Visible = 1 Then
                ' Job_No and SubJob_No are present only because Fill_Master added them under the
                ' same Job_Visible flag.
                SlcMultiCombo_Job.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Job_Id")
                SlcMultiCombo_Job.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Job_No")
                SlcMultiCombo_SubJob.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("SubJob_Id")
                SlcMultiCombo_SubJob.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("SubJob_No")

                ' Cleared first so the loop builds the text from scratch. The IIf leaves the line
                ' break off the first entry. For example, two rows give "T1 : A", then "T1 : A" +
                ' CRLF + "T2 : B".
                Txt_JobDetails.Text = ""
                ' Keyed on the job id just set on SlcMultiCombo_Job.
                Dim ds As DataSet = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id   where Customer_Job_Id=" & SlcMultiCombo_Job.MyId, "customer_jobs_d")
                For a = 0 To ds.Tables(0).Rows.Count - 1
                    Txt_JobDetails.Text = IIf(Txt_JobDetails.Text = "", ds.Tables(0).Rows(a).Item("customertype_name") & " : " & ds.Tables(0).Rows(a).Item("Detail"), Txt_JobDetails.Text & vbCrLf & ds.Tables(0).Rows(a).Item("customertype_name") & " : " & ds.Tables(0).Rows(a).Item("Detail"))
                Next
            End If
            If Candidate_Visible = 1 Then
                SlcMultiCombo_Candidates.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Candidate_Id")
                SlcMultiCombo_Candidates.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("CandidateName")
                Txt_CandidateDetails.Text = ""
                ' The inner join on agent_id returns no row for a candidate without a matching
                ' customer as agent, which leaves the details box empty.
                Dim ds As DataSet = MyDataSet("SELECT candidate_Id as Id, CandidateName as Name, CandidateCNIC as CNIC, FatherName as Father, CandidatePassportNo Passport, customers.customer_name as Agent from oep_candidates        Inner JOIN  customers ON customers.customer_id= oep_candidates.agent_id WHERE candidate_Id = " & ds_SaleReceipt.Tables(0).Rows(RowPosition)("Candidate_Id") & "", "customer_jobs_d")
                For a = 0 To ds.Tables(0).Rows.Count - 1
                    ' Each pass replaces the whole text, so only the last returned row is shown.
                    Txt_CandidateDetails.Text = "NAME : " & ds.Tables(0).Rows(a).Item("Name") & vbCrLf & "CNIC : " & ds.Tables(0).Rows(a).Item("CNIC") & vbCrLf & "FATHER : " & ds.Tables(0).Rows(a).Item("Father") & vbCrLf & "PASSPORT : " & ds.Tables(0).Rows(a).Item("Passport") & vbCrLf & "AGENT : " & ds.Tables(0).Rows(a).Item("Agent")
                Next
            End If
            SlcMultiCombo_Tag.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Tag_Id")
            ' The tag name is looked up separately. If customer_type has no match, MyText is set
            ' to an empty string.
            Dim dstag As DataSet = MyDataSet("select customertype_name from customer_type where customertype_id=" & ds_SaleReceipt.Tables(0).Rows(RowPosition)("Tag_Id") & "", "customertype_name")
            If dstag.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Tag.MyText = dstag.Tables(0).Rows(0).Item("Customertype_Name")
            Else
                SlcMultiCombo_Tag.MyText = ""
            End If

            ShowComboText(Cmb_Location, CType(ds_SaleReceipt.Tables(0).Rows(RowPosition)("location_id"), Long))
            ShowComboText(Cmb_Middleman, CType(ds_SaleReceipt.Tables(0).Rows(RowPosition)("middleman_id"), Long))
            ShowComboText(Cmb_Representative, CType(ds_SaleReceipt.Tables(0).Rows(RowPosition)("rep_id"), Long))
            ShowComboText(Cmb_Currency, CType(ds_SaleReceipt.Tables(0).Rows(RowPosition)("currency_id"), Long))
            Txt_ChqDetail.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Chq_Detail")
            Dt_ChqDated.Value = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Chq_Dated")
            ' Abs shows the cheque amount without its stored sign.
            Txt_ChqAmount.Text = Abs(ds_SaleReceipt.Tables(0).Rows(RowPosition)("Chq_Amount"))
            Txt_DiscGiven.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Discount_Given")
            Txt_TaxDeducted.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Tax_Deducted")

            ' The radio button whose Tag equals ClearingStatus_Id is checked. Statuses 2 and 3
            ' also reveal their account combo and date, taking coa_name from the coa join on
            ' Clearing_CoaId. If no Tag matches, no radio button is changed.
            If Rb_ClearingStatus1.Tag = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ClearingStatus_Id") Then
                Rb_ClearingStatus1.Checked = True
            ElseIf Rb_ClearingStatus2.Tag = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ClearingStatus_Id") Then
                Rb_ClearingStatus2.Checked = True
                SlcMultiCombo_AnotherParty.Visible = True
                SlcMultiCombo_AnotherParty.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Clearing_CoaId")
                SlcMultiCombo_AnotherParty.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("coa_name")
                Dt_AnotherParty.Value = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Clearing_Dated")
            ElseIf Rb_ClearingStatus3.Tag = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ClearingStatus_Id") Then
                Rb_ClearingStatus3.Checked = True
                SlcMultiCombo_BankCash.Visible = True
                SlcMultiCombo_BankCash.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Clearing_CoaId")
                SlcMultiCombo_BankCash.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("coa_name")
                Dt_BankCash.Value = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Clearing_Dated")
            ElseIf Rb_ClearingStatus4.Tag = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ClearingStatus_Id") Then
                Rb_ClearingStatus4.Checked = True
            End If
            Txt_Remarks.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("remarks")
            ' Entry_name exists only when SchTrans_Visible added it to the master query. Otherwise
            ' the schedule selection is cleared.
            If SchTrans_Visible = 1 Then
                SlcMultiCombo_Schedule.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("SchTransM_Id")
                SlcMultiCombo_Schedule.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Entry_name")
            Else
                SlcMultiCombo_Schedule.MyId = 0
                SlcMultiCombo_Schedule.MyText = ""
            End If
            ' An empty AddorEdit means the record is only being browsed, so the panels are made
            ' read-only after dispose_ROPanel runs.
            dispose_ROPanel()
            If AddorEdit = "" Then
                makeTableLayoutPanelReadOnly(Tlp2)
                makeTableLayoutPanelReadOnly(Tlp1)
                If ChqClearanceStatus_Visible = 1 Then
                    makeGroupBoxReadOnly(Panel_ChqClearanceStatus)
                End If
            End If
            If DetailGrid_Visible = 1 Then
                ' Cleared first so detail rows of the previously shown receipt don't stay in the
                ' grid.
                Grd_SaleReceipt.RowCount = 0
                ' Lists each salereceipt_d row of this receipt. The right outer joins keep a
                ' detail row even without a matching saletax_m, in which case vouchertype_name,
                ' Display_Id and the total come back null. abs makes the sale tax total unsigned.
                Dim sqlcmd As String = "SELECT salereceipt_d.*, vouchertype.vouchertype_name, saletax_m.Display_Id, abs(qry_saletax.saletaxm_total) as saletaxm_total,saletax_m.VoucherType_Id  FROM            qry_saletax RIGHT OUTER JOIN saletax_m ON qry_saletax.saletaxm_id = saletax_m.saletaxm_id LEFT OUTER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id RIGHT OUTER JOIN salereceipt_d ON saletax_m.saletaxm_id = salereceipt_d.AgainstSaleTaxM_Id WHERE (SaleReceipt_d.SaleReceiptm_id = " & ds_SaleReceipt.Tables(0).Rows(RowPosition)("SaleReceiptm_id") & ")"
                Dim sqlCmd_Detail As New MySqlCommand(sqlcmd, conn)
                Dim ds_SaleReceipt_Detail As New DataSet
                Dim da_saleReceipt_Detail As New MySqlDataAdapter
                da_saleReceipt_Detail.SelectCommand = sqlCmd_Detail
                da_saleReceipt_Detail.Fill(ds_SaleReceipt_Detail, "salereceipt_d")
                Dim R As DataRow
                For a = 0 To ds_SaleReceipt_Detail.Tables(0).Rows.Count - 1
                    R = ds_SaleReceipt_Detail.Tables(0).Rows(a)
                    ' The values must follow the grid's column order. The last cell marks each
                    ' loaded row with the Original edit status.
                    Grd_SaleReceipt.Rows.Add(R.Item("SaleReceiptd_id"), R.Item("AgainstSaleTaxM_Id"), R.Item("vouchertype_id"), R.Item("vouchertype_name"), R.Item("Display_Id"), MyConvertToCurrency1(R.Item("saletaxm_total")), R.Item("AmountAdjusted"), R.Item("seq_id"), Common.Detail_EditStatus.Original)
                    R = Nothing
                Next

                Grd_SaleReceipt.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Grd_SaleReceipt.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                For Each col As DataGridViewColumn In Grd_SaleReceipt.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable ' For disabling sorting
                Next
            End If
            ' The subscription and party ledger grids are emptied on every load. Update_net runs
            ' last, once the amounts and the detail grid hold this record's values.
            Grd_Subscription.RowCount = 0
            Grd_PartyLedger.RowCount = 0
            Update_net()
        End If
    End Sub

    ''' <summary>
    ''' "lock" is the browsing state: it shows Add, Delete, Edit, Find, Print and navigation, and
    ''' hides Save, Revert and the detail edit buttons. "unlock" swaps them. Any other string
    ''' changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' The fiscal year and company combos are re-enabled only when not bounded.
                ' "unlock" leaves their state as it is.
                If FiscalYear_Bounded = 0 Then
                    Cmb_FiscalYear.Enabled = True
                End If
                If Company_Bounded = 0 Then
                    Cmb_Company.Enabled = True
                End If
                ' Txt_DisplayId stays locked in both states.
                Common.LockTextbox(Txt_DisplayId)

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_AddDeleteEditD.Visible = False
                Tb_Navigation.Visible = True
                ' ULabelX1 takes FlowLayoutPanel1's size, location and parent and is brought to
                ' the front, so in the locked state it sits over that panel with empty text.
                ULabelX1.Visible = True
                ULabelX1.Size = FlowLayoutPanel1.Size
                ULabelX1.Location = FlowLayoutPanel1.Location
                ULabelX1.Parent = FlowLayoutPanel1.Parent
                ULabelX1.Text = ""
                ULabelX1.BringToFront()

            Case "unlock"
                Common.LockTextbox(Txt_DisplayId)
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_AddDeleteEditD.Visible = True
                Tb_Navigation.Visible = False
                ' In the unlocked state the label is hidden, so FlowLayoutPanel1 underneath is
                ' visible again.
                ULabelX1.Visible = False
        End Select
    End Sub
   
End Class

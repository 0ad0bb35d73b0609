' Handles extra behaviour on the sale tax invoice form: saving the per-user position of a
' draggable comparison panel, listing recent purchase rates per supplier for the selected item,
' printing a manifest for checked invoices, filling lookup combos when they drop down, opening the
' size/colour line dialog and removing lines, copying from another voucher type, and saving and
' restoring per-user fonts of the total boxes. Most queries run on the shared open connection
' `conn`. They are scoped by the voucher type held in `Tag` and by the company and fiscal year
' chosen in `Cmb_Company` and `Cmb_FiscalYear`. Font rows written by the total-box double-click
' handler are read back by `Load_ObjectFont`, so both must agree on the `object_params` layout.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Text.RegularExpressions

Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form

    ''' <summary>
    ''' Ends the drag and stores the panel's Top/Left for this voucher type and the logged-in user
    ''' under object_id 6. It first selects any existing row so that it updates that row rather than
    ''' inserting a second one for the same key.
    ''' </summary>
    Private Sub Panel_ItemComparison_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_ItemComparison.MouseUp, Lbl_ItemComparison.MouseUp
        dragging = False
        Panel_ItemComparison.BringToFront()
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=6 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ' `Left` is backtick-quoted because LEFT is also a MySQL function name; the user is
            ' matched by login name through a subquery in both branches.
            Dim sqlCmd As New MySqlCommand("update vouchertype_sizelocation set Top=" & Panel_ItemComparison.Top & ",`Left`=" & Panel_ItemComparison.Left & " where object_id=6 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@user)", conn)
            sqlCmd.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)
            sqlCmd.ExecuteNonQuery()
        Else
            Dim sqlCmd As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name=@user)," & Tag & ",6," & Panel_ItemComparison.Top & "," & Panel_ItemComparison.Left & ") ", conn)
            sqlCmd.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)
            sqlCmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Always clears the comparison grid first, so when either flag is not 1 the grid is left
    ''' empty. Otherwise it makes two passes: one query lists each supplier with a purchase voucher
    ''' containing the current item, and then one query per supplier fetches that supplier's latest
    ''' lines. For example, two suppliers with five purchases each give six rows: three per
    ''' supplier, newest first.
    ''' </summary>
    Private Sub ItemComparison_show()
        With Grd_ItemComparison
            .RowCount = 0
            If ItemComparison_visible = 1 And ItemComparison_HiddenShown = 1 Then
                ' Reads the item from the current row of Grd_SaleTax, so a current row must exist.
                ' GROUP BY customer_id reduces the result to one row per supplier within the
                ' selected company and fiscal year.
                Dim ds As DataSet = MyDataSet("SELECT saletax_m.customer_id,customers.customer_name,saletax_d.item_id," & _
                                                 "saletax_m.VoucherType_Id,saletax_m.fiscalyear_id,saletax_m.companies_id" & _
                                                 " FROM saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) " & _
                                                 " INNER JOIN saletax_d ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                                                 " WHERE     (saletax_d.item_id = " & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & ")" & _
                                                 " AND (saletax_m.VoucherType_Id = " & PurchaseVoucherType_Id & ")" & _
                                                 " AND (saletax_m.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ")" & _
                                                 " AND (saletax_m.companies_id = " & Cmb_Company.SelectedValue & ") " & _
                                                 " GROUP BY saletax_m.customer_id " & _
                                                 "", "customers")
                If ds.Tables(0).Rows.Count > 0 Then
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' LIMIT 3 after ORDER BY dated DESC keeps only the three most recent
                        ' purchase lines for this item and supplier; the join to items_unit
                        ' supplies the unit name of the rate unit.
                        Dim ds2 As DataSet = MyDataSet("SELECT saletax_m.Display_Id,saletax_m.dated,saletax_d.rate,items_unit.uom_name " & _
                                                " FROM saletax_d INNER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                                                " INNER JOIN items_unit ON (saletax_d.rate_unitid = items_unit.itemunit_id) " & _
                                                " WHERE saletax_d.item_id = " & ds.Tables(0).Rows(i).Item("item_id") & _
                                                " AND saletax_m.customer_id = " & ds.Tables(0).Rows(i).Item("customer_id") & _
                                                " AND saletax_m.VoucherType_Id = " & PurchaseVoucherType_Id & _
                                                " AND saletax_m.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                                                " AND saletax_m.companies_id = " & Cmb_Company.SelectedValue & _
                                                " ORDER BY saletax_m.dated DESC LIMIT 3 " & _
                                                "", "saletax_d")
                        For k = 0 To ds2.Tables(0).Rows.Count - 1
                            .Rows.Add()
                            ' The party column is addressed by the current text of Lbl_PartyName,
                            ' so the grid column's name must equal that label's text.
                            .Rows(.RowCount - 1).Cells(Lbl_PartyName.Text).Value = ds.Tables(0).Rows(i).Item("customer_name")
                            .Rows(.RowCount - 1).Cells("Date").Value = ds2.Tables(0).Rows(k).Item("dated")
                            .Rows(.RowCount - 1).Cells("Inv.#/Ref.").Value = ds2.Tables(0).Rows(k).Item("Display_Id")
                            ' Rate is formatted to the form's Decimals setting before display.
                            .Rows(.RowCount - 1).Cells("Rate").Value = MyConvertToCurrency_X(CDec(ds2.Tables(0).Rows(k).Item("rate")), Decimals)
                            .Rows(.RowCount - 1).Cells("Unit").Value = ds2.Tables(0).Rows(k).Item("uom_name")
                        Next
                    Next
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints only when the user holds the 'Print' right for this voucher type. The check counts
    ''' rows only, so any matching rights row allows printing even though right_id goes through
    ''' ifnull.
    ''' </summary>
    Private Sub Tb_ActionPrintManifest_Click(sender As Object, e As EventArgs) Handles Tb_ActionPrintManifest.Click
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                            "WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim myReport As Object = Nothing
        ' Only print types 63 and 104 produce a report; any other PrintType_Id passes the rights
        ' check and then does nothing.
        Select Case PrintType_Id
            Case 63, 104
                Dim ids As String = "" : Dim txtTitle As TextObject
                ' Builds a comma-separated list of the checked results' SaletaxM_id values. For
                ' example, checking ids 12 and 15 gives "12,15" and the selection formula
                ' {saletax_m.saletaxm_id} in [12,15].
                For i = 0 To Grd_Results.RowCount - 1
                    Dim checkCell As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
                    If checkCell = True Then ids &= IIf(ids = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    Application.DoEvents()
                Next
                ' An empty list stops here, before the report is created.
                If ids = "" Then
                    MsgBox("No record selected", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & ids & "]"
                myReport = New Dsr_SaleTaxInvoiceManifestBrief()
                txtTitle = myReport.ReportDefinition.ReportObjects.Item("Txt_Heading1")
                ' The heading is the form caption plus the clicked item's text with mnemonic
                ' ampersands removed. For example, "&Manifest" becomes "Sale Invoice - Manifest"
                ' when the caption is "Sale Invoice".
                txtTitle.Text = Me.Text & " - " & Replace(sender.text, "&", "")
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.rpt_Viewer.ReportSource = myReport
                Frm_PrintPreview.Show()
        End Select
    End Sub
    ''' <summary>
    ''' Requeries on every dropdown so the list follows the typed text: active customers whose
    ''' voucher type is in the transporter_vouchertypeid list, within the selected company and year.
    ''' It exits while either combo value is not numeric, because those values are concatenated into
    ''' the SQL.
    ''' </summary>
    Private Sub SlcMultiCombo_Transporter_Dropdown() Handles SlcMultiCombo_Transporter.Dropdown
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                       "customers.customer_address AS Address FROM customers " & _
                                       "WHERE customers.active=1 and customers.vouchertype_id in (" & transporter_vouchertypeid & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @name order by customers.customer_name", conn)
        ' Single quotes are stripped and the text is wrapped in % wildcards, so empty text gives
        ' '%%' and lists every matching party.
        sqlCmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Transporter.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_Transporter.Table = dt
        SlcMultiCombo_Transporter.DisplayMember = "id"
        SlcMultiCombo_Transporter.ColumnsToDisplay = {"Id", "Name", "Address"}
    End Sub
    ''' <summary>
    ''' Same lookup as the transporter combo, but filtered on the Carrier_VouchertypeId list.
    ''' </summary>
    Private Sub SlcMultiCombo_CarryWala_Dropdown() Handles SlcMultiCombo_CarryWala.Dropdown
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                       "customers.customer_address AS Address FROM customers " & _
                                       "WHERE customers.active=1 and customers.vouchertype_id in (" & Carrier_VouchertypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @name order by customers.customer_name", conn)
        sqlCmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_CarryWala.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_CarryWala.Table = dt
        SlcMultiCombo_CarryWala.DisplayMember = "id"
        SlcMultiCombo_CarryWala.ColumnsToDisplay = {"Id", "Name", "Address"}
    End Sub
    Private Sub Tb_AddD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_AddD_SizeColor.Click
        Add_saletaxd_SizeColor()
    End Sub
    ''' <summary>
    ''' Works only while detail editing is enabled (Tb_AddDeleteEditD visible). The helper form is
    ''' created by name and late-bound, receives this form as SourceForm, and runs modally; grid
    ''' columns are resized after it closes because it may have changed Grd_SaleTax.
    ''' </summary>
    Private Sub Add_saletaxd_SizeColor()
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        Dim txt As Object = New_HelperForm("Frm_SaleTaxInvoiceAddEdit4_SizeColor")
        If txt Is Nothing Then Exit Sub
        txt.SendToBack()
        txt.Text = "Add New " & Me.Text
        txt.Name = "Frm_Child"
        txt.SourceForm = Me
        txt.BackColor = Panel1.BackColor
        txt.ShowDialog()
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub
    Private Sub Tb_EditD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_EditD_SizeColor.Click
        Edit_saletaxd_SizeColor()
    End Sub
    ''' <summary>
    ''' Identical to the add path except for the caption; which row is edited is left to the helper
    ''' form through SourceForm.
    ''' </summary>
    Private Sub Edit_saletaxd_SizeColor()
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        Dim txt As Object = New_HelperForm("Frm_SaleTaxInvoiceAddEdit4_SizeColor")
        If txt Is Nothing Then Exit Sub
        txt.SendToBack()
        txt.Text = "Edit " & Me.Text
        txt.Name = "Frm_Child"
        txt.SourceForm = Me
        txt.BackColor = Panel1.BackColor
        txt.ShowDialog()
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub
    ''' <summary>
    ''' Removes every grid row whose Item # equals the current row's, so all size/colour lines of
    ''' one item go together. The loop runs backwards so that RemoveAt does not shift rows still to
    ''' be checked. For example, items A,B,A,C,A with the current row 2 lose rows 4, 2 and 0,
    ''' leaving B,C.
    ''' </summary>
    Public Sub delete_saletaxd_SizeColor()
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        With Grd_SaleTax
            Dim ItemId As Object = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
            For i = .RowCount - 1 To 0 Step -1
                If .Rows(i).Cells("Item #").Value = ItemId Then .Rows.RemoveAt(i)
            Next
        End With
    End Sub
    Private Sub Tb_DeleteD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_DeleteD_SizeColor.Click
        delete_saletaxd_SizeColor()
        ' Totals are recalculated here rather than inside the delete routine, so other callers of
        ' delete_saletaxd_SizeColor must call Update_net themselves.
        Update_net()
    End Sub
    Private Sub Cmb_Table_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cmb_Table.SelectedValueChanged
        If Not IsNumeric(Cmb_Table.SelectedValue) Then Exit Sub
        ' With direct save on, the middleman is written straight to an already saved invoice
        ' (Txt_Id > 0) without pressing Save; a new invoice or a zero selection writes nothing.
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Cmb_Table.SelectedValue) > 0 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set middleman_id=" & MyConvertToDecimal(Cmb_Table.SelectedValue) & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub
    Private Sub Tb_InsertFrom_Click(sender As Object, e As EventArgs) Handles Tb_InsertFrom.Click
        Dim ds As DataSet = MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & InsertFrom_VoucherTypeId, "vouchertype")
        ' The prompt uses the source voucher type's name, so that vouchertype row must exist. Only
        ' a non-zero number proceeds, because comparing an Integer with Nothing tests for 0.
        Dim InvoiceNo As Integer = MyConvertToDecimal(InputBox("Enter " & ds.Tables(0).Rows(0)(0) & " to insert", "", ""))
        If Not InvoiceNo = Nothing Then
            ' Loads the matching master rows into ds_saletax first; Fill_All then receives the
            ' same display number.
            Load_InsertFromVoucherType(0, InvoiceNo)
            Fill_All(0, 0, InvoiceNo, 0)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the shared command and refills ds_saletax with masters of the insert-from voucher
    ''' type in the current company and year. Reset drops earlier tables and schema, and a zero
    ''' argument adds no filter. For example, (0, 57) filters on display_id=57 only.
    ''' </summary>
    Private Sub Load_InsertFromVoucherType(ByVal SaleTaxM_Id As Integer, ByVal Display_Id As Integer)
        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id " & _
                                          " FROM saletax_m " & _
                                          " WHERE (saletax_m.VoucherType_Id = " & InsertFrom_VoucherTypeId & ")" & _
                                          " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                          " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                          IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_Id=" & SaleTaxM_Id) & _
                                          IIf(Display_Id = 0, "", " and saletax_m.display_id=" & Display_Id) & "", conn)
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "saletax_m")
    End Sub
    ''' <summary>
    ''' Rebuilds the details text on each selection, one "type name : Detail" line per job detail
    ''' row joined by newlines. It is cleared first so an earlier job's lines do not remain, and a
    ''' job with no rows leaves it empty.
    ''' </summary>
    Private Sub SlcMultiCombo_CustJob_AfterSelectEvent() Handles SlcMultiCombo_CustJob.AfterSelectEvent
        Txt_CustJobDetails.Text = ""
        Dim ds As DataSet = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id " & _
                                       "  where Customer_Job_Id=" & SlcMultiCombo_CustJob.MyId, "customer_jobs_d")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Txt_CustJobDetails.Text = IIf(Txt_CustJobDetails.Text = "", ds.Tables(0).Rows(i)("customertype_name") & " : " & ds.Tables(0).Rows(i)("Detail"), Txt_CustJobDetails.Text & vbNewLine & ds.Tables(0).Rows(i)("customertype_name") & " : " & ds.Tables(0).Rows(i)("Detail"))
        Next
        Txt_CustJobDetails.AutoSize = True
    End Sub
    Private Sub SlcMultiCombo_CustJob_Dropdown() Handles SlcMultiCombo_CustJob.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim sqlCmd As New MySqlCommand("select  CustomerJob_Id as Id, concat(Display_Prefix,Display_Id) as Name " & _
                                       " from customer_jobs where Customer_Id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & _
                                       " and Company_Id=" & Cmb_Company.SelectedValue & _
                                       " and Fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & _
                                       " and Vouchertype_Id=" & Party_VoucherTypeId & _
                                       IIf(SlcMultiCombo_CustJob.MyText = "", "", " and concat(Display_Prefix,Display_Id) like @text"), conn)
        sqlCmd.Parameters.AddWithValue("@text", "%" & Replace(SlcMultiCombo_CustJob.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_CustJob.Table = dt
        SlcMultiCombo_CustJob.DisplayMember = "Id"
        SlcMultiCombo_CustJob.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub Txt_GrandTotal_DoubleClick(sender As Object, e As EventArgs) Handles _
        Txt_GrandTotal.DoubleClick, Txt_TotalTax.DoubleClick, Txt_TotalTradeOffer.DoubleClick, Txt_TotalDisc.DoubleClick, Txt_SubTotalBeforeTax.DoubleClick, Txt_SubTotalBeforeDisc.DoubleClick, _
        Txt_TotalWeight.DoubleClick, Txt_FreightTotal.DoubleClick, Txt_TotalAfterFreight.DoubleClick, Txt_TotalAfterSpecialDiscount.DoubleClick, Txt_TotalAfterPaid.DoubleClick, _
        Txt_TotalAfterPreviousBal.DoubleClick, Txt_PreviousBal.DoubleClick, Txt_ChangeReturn.DoubleClick, Txt_AmountAfterValueAddion.DoubleClick, Txt_ValueAddition.DoubleClick, Txt_Saving.DoubleClick, _
        Txt_TotalAsPerMRP.DoubleClick, Txt_TotalAsPerMin.DoubleClick, Txt_TotalTax2.DoubleClick, Txt_TotalWht.DoubleClick, Txt_TotalDistDisc.DoubleClick, Txt_TotalSoleDisc.DoubleClick, _
        Txt_GrandTotalForex.DoubleClick, Txt_TotalDisc2.DoubleClick, Txt_Commission.DoubleClick, Txt_TotalAfterCommission.DoubleClick, Txt_IbftCharges.DoubleClick, Txt_TotalAfterIbftCharges.DoubleClick, Txt_TotalCarry.DoubleClick, Txt_TotalZakat.DoubleClick
        ' Starts the dialog at the box's current font; cancelling leaves fd.Font at that font, so
        ' reassigning it changes nothing visible.
        Dim fd As New FontDialog
        fd.Font = sender.Font
        fd.ShowDialog()
        sender.Font = fd.Font
        ' Upserts one object_params row per user and control name; the stored Param is
        ' Font.ToString, which Load_ObjectFont turns back into a font through GetFontByString.
        Dim ds As DataSet = MyDataSet("select * from object_params where User_Id=" & CurrentUser_Id & " and Obj='" & sender.name & "'", "object_params")
        If ds.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update object_params set Param='" & fd.Font.ToString & "' where User_Id=" & CurrentUser_Id & " and Obj='" & sender.name & "'")
        Else
            ExecuteQuery("insert into object_params (User_Id,Obj,Param) values (" & CurrentUser_Id & ",'" & sender.name & "','" & fd.Font.ToString & "')")
        End If
    End Sub
    ''' <summary>
    ''' Applies each saved font to the control of the same name, searching nested containers. Names
    ''' with no matching control are skipped, and only the first match is changed.
    ''' </summary>
    Private Sub Load_ObjectFont()
        Dim ds As DataSet = MyDataSet("select * from object_params where User_Id=" & CurrentUser_Id, "object_params")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Dim Obj_Name As String = ds.Tables(0).Rows(i).Item("Obj")
            Dim ctls() As Control = Me.Controls.Find(Obj_Name, True)
            If ctls.Length > 0 Then
                Dim ctl As Label = ctls(0)
                ctl.Font = GetFontByString(ds.Tables(0).Rows(i).Item("Param"))
            End If
        Next
    End Sub
End Class

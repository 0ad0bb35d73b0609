' Builds and previews rice purchase reports, fills the filter pickers and lists, cycles preset
' date ranges and edits report setup values. Both the Shown handler and Generate_Report look up
' the current user's right for the voucher type held in the form's Tag before going further.
' Printing picks a report class from the clicked button and its print type id, sets the viewer's
' selection formula, and passes a CriteriaText parameter built from the filled-in filters to the
' preview window. The picker drop-downs query afresh each time they open, through three fill
' helpers keyed by voucher type ids. The date labels step the DateCase field through four preset
' ranges.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

' The rice purchase report's opening, print buttons, pickers and setup, ported from its sibling
' Rpt_RepairOrderReport to this form's controls and to the purchaserice table.
Partial Public Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all three print buttons, and the button's Name decides which report is
    ''' built. The Print right is checked before the button is disabled, so a refused user's button
    ''' stays enabled.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_General.Click, Cmd_ItemWise.Click, Cmd_PartyWise.Click
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @tag) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", Common.conn)
        cmd.Parameters.AddWithValue("@tag", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A missing rights row makes ExecuteScalar return Nothing, which becomes 0 here, and
        ' ifnull maps a NULL right_id to 0. Either way the user is refused.
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The button stays disabled while the report is built and is re-enabled on both exits
        ' below, so a second click cannot start a second build.
        sender.Enabled = False

        Dim RepObject As Object
        RepObject = Nothing

        ' sender is a plain Object, so Name and Text are read late-bound. Each button has its own
        ' print type id, and only the value 1 produces a report; any other value leaves RepObject
        ' as Nothing.
        Select Case sender.name
            Case "Cmd_General"
                Select Case PrintType1_Id
                    Case 1
                        ' The selection formula is set on the viewer before its report source is
                        ' replaced at the end of this method.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_PurchaseRice()
                        RepObject = New Dsr_PurchaseRiceReportGeneral
                End Select
            Case "Cmd_ItemWise"
                Select Case PrintType2_Id
                    Case 1
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_PurchaseRice()
                        RepObject = New Dsr_PurchaseRiceReportItemWise
                End Select
            Case "Cmd_PartyWise"
                Select Case PrintType3_Id
                    Case 1
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_PurchaseRice()
                        RepObject = New Dsr_PurchaseRiceReportPartyWise
                End Select
        End Select
        ' On a single-line If, both statements after Then run only when no report was chosen.
        If RepObject Is Nothing Then sender.Enabled = True : Exit Sub

        ' Every ampersand is removed from the button caption. For example, a form titled "Rice
        ' Purchase" and a button "&General" give the heading "Rice Purchase - General". The report
        ' must contain a text object named Txt_Heading1.
        CType(RepObject.ReportDefinition.ReportObjects.Item("Txt_Heading1"), TextObject).Text = Me.Text & " - " & Replace(sender.text, "&", "")

        Dim MyCriteriaText As String = ""

        ' Each filter adds a line only when it is filled in, and each added line starts with
        ' vbCrLf, so empty filters leave no blank lines.
        MyCriteriaText = MyCriteriaText & IIf(Txt_InvFrom.Text = "", "", vbCrLf & "From # " & Txt_InvFrom.Text) & IIf(Txt_InvTo.Text = "", "", vbCrLf & "To # " & Txt_InvTo.Text)
        MyCriteriaText = MyCriteriaText & IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)
        MyCriteriaText = MyCriteriaText & IIf(Txt_GP.Text = "", "", vbCrLf & "G.P.: " & Txt_GP.Text)
        MyCriteriaText = MyCriteriaText & IIf(Txt_Vehicle.Text = "", "", vbCrLf & "Vehicle: " & Txt_Vehicle.Text)
        MyCriteriaText = MyCriteriaText & IIf(Txt_BLT.Text = "", "", vbCrLf & "BLT: " & Txt_BLT.Text)
        ' Pickers show their text followed by their id in brackets, for example "Article:
        ' Basmati(12)".
        MyCriteriaText = MyCriteriaText & IIf(SlcMultiCombo_Item.MyText = "", "", vbCrLf & "Article: " & SlcMultiCombo_Item.MyText & "(" & SlcMultiCombo_Item.MyId & ")")
        MyCriteriaText = MyCriteriaText & IIf(SlcMultiCombo_Customer.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")
        MyCriteriaText = MyCriteriaText & IIf(Txt_Remarks.Text = "", "", vbCrLf & "Remarks: " & Txt_Remarks.Text)

        Dim paramFields As New ParameterFields()
        Dim paramField As New ParameterField()
        Dim discreteVal As New ParameterDiscreteValue()
        ' The name must match a parameter defined in each of the three report classes.
        paramField.ParameterFieldName = "CriteriaText"
        discreteVal.Value = Trim(MyCriteriaText)
        paramField.CurrentValues.Add(discreteVal)
        paramFields.Add(paramField)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields
        Frm_PrintPreview.rpt_Viewer.ReportSource = RepObject
        ' The preview opens as a child of the main MDI window and shows the report source just
        ' assigned.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        sender.Enabled = True
    End Sub

    ''' <summary>
    ''' The Open right is checked before any layout. A refused user gets a message and the form is
    ''' disposed, and Exit Sub keeps the rest of the handler from touching its controls.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @tag) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", Common.conn)
        cmd.Parameters.AddWithValue("@tag", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Outside cascade mode, the form fills the MDI client area less 7 pixels each way. For
            ' example, 1200 x 800 gives 1193 x 793.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub

    ' Fills a party picker with the customers of the given voucher types (a comma list).
    Private Sub FillPartyPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeIds As String)
        ' The LEFT OUTER JOINs keep customers that have no letterhead or customer type.
        ' FIND_IN_SET matches the customer's voucher type against the comma list passed in.
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=@company and customers.fiscalyear_id=@fiscalyear and customers.Customer_name like @name and FIND_IN_SET(customers.vouchertype_id, @vouchertypes)", Common.conn)
        cmd.Parameters.AddWithValue("@company", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@name", "%" & Picker.MyText & "%")
        ' Appending "" turns a Nothing list into an empty string. Spaces are stripped because
        ' FIND_IN_SET compares whole items, so "3, 7" must become "3,7" for 7 to match.
        cmd.Parameters.AddWithValue("@vouchertypes", Replace(VoucherTypeIds & "", " ", ""))
        Dim ods As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ods)
        Picker.Table = ods
        Picker.DisplayMember = "id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ' Fills a picker with the lookup rows (customer_type) of one voucher type.
    Private Sub FillTypePicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeId As Integer)
        ' Unlike the party picker, rows are limited only by voucher type and name, not by company
        ' or fiscal year.
        Dim cmd As New MySqlCommand("SELECT customertype_id AS Id, customertype_name AS Name FROM customer_type WHERE vouchertype_id=@vouchertype and customertype_name like @name order by customertype_name", Common.conn)
        cmd.Parameters.AddWithValue("@vouchertype", VoucherTypeId)
        cmd.Parameters.AddWithValue("@name", "%" & Picker.MyText & "%")
        Dim ods As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ods)
        Picker.Table = ods
        Picker.DisplayMember = "id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ' Fills a picker with the articles of one voucher type.
    Private Sub FillItemPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeId As Integer)
        ' Articles and packing material both come from items and are told apart only by voucher
        ' type id. No company or fiscal year filter applies.
        Dim cmd As New MySqlCommand("SELECT item_id AS Id, item_name AS Name FROM items WHERE vouchertype_id=@vouchertype and item_name like @name order by item_name", Common.conn)
        cmd.Parameters.AddWithValue("@vouchertype", VoucherTypeId)
        cmd.Parameters.AddWithValue("@name", "%" & Picker.MyText & "%")
        Dim ods As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ods)
        Picker.Table = ods
        Picker.DisplayMember = "id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Each handler refills its picker every time it opens, so the list reflects the picker's text
    ''' and, for parties, the company and fiscal year current at that moment.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Party_VoucherTypeId is passed as a comma list, so one picker can cover several voucher
        ' types.
        FillPartyPicker(SlcMultiCombo_Customer, Party_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_CommissionAgent_Dropdown() Handles SlcMultiCombo_CommissionAgent.Dropdown
        FillPartyPicker(SlcMultiCombo_CommissionAgent, CommissionAgent_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_LabourContractor_Dropdown() Handles SlcMultiCombo_LabourContractor.Dropdown
        FillPartyPicker(SlcMultiCombo_LabourContractor, LabourContractor_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_UnloadingContractor_Dropdown() Handles SlcMultiCombo_UnloadingContractor.Dropdown
        FillPartyPicker(SlcMultiCombo_UnloadingContractor, UnloadingContractor_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_OtherServicesCont_Dropdown() Handles SlcMultiCombo_OtherServicesCont.Dropdown
        FillPartyPicker(SlcMultiCombo_OtherServicesCont, OtherServicesCont_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_ProcessCont_Dropdown() Handles SlcMultiCombo_ProcessCont.Dropdown
        FillPartyPicker(SlcMultiCombo_ProcessCont, ProcessCont_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        FillItemPicker(SlcMultiCombo_Item, Article_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_BagType_Dropdown() Handles SlcMultiCombo_BagType.Dropdown
        FillItemPicker(SlcMultiCombo_BagType, PackingMaterial_VoucherTypeId)
    End Sub
    ''' <summary>
    ''' Locations, crops, brands and job types all come from customer_type, and the voucher type id
    ''' decides which kind is listed.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        FillTypePicker(SlcMultiCombo_Location, Location_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_Crop_Dropdown() Handles SlcMultiCombo_Crop.Dropdown
        FillTypePicker(SlcMultiCombo_Crop, Crop_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_Brand_Dropdown() Handles SlcMultiCombo_Brand.Dropdown
        FillTypePicker(SlcMultiCombo_Brand, Brand_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_JobType_Dropdown() Handles SlcMultiCombo_JobType.Dropdown
        FillTypePicker(SlcMultiCombo_JobType, ProcessJobType_VoucherTypeId)
    End Sub

    ''' <summary>
    ''' A left padding of 230 reserves a strip of the MDI client area for the menu panel, and
    ''' padding 0 gives that strip back. The new button text is sent to every open form so all of
    ''' their captions agree.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 0
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only controls placed directly on each form are searched, not controls nested in panels. Exit
    ''' For stops the search of that form after its first match. Each matched form is re-laid out
    ''' because the padding change resizes the MDI client area.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In Frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If Common.AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, this one and one other, closing this form shows the
        ' menu panel again with its 230-pixel padding.
        If My.Application.OpenForms.Count = 2 Then
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click, Label9.Click
        ' Mod 4 keeps DateCase in 0 to 3, so clicks cycle today, month, year, fiscal year and
        ' back. For example, 3 becomes 0. Both labels share this cycle.
        DateCase = (DateCase + 1) Mod 4
        ToggleDateCase()
    End Sub

    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                ' Midnight tomorrow less one second gives today at 23:59:59, so the range covers
                ' the whole day.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = Common.GetFirstDayOfMonth(Today)
                ' The last day is joined as text with " 23:59:59" and converted back to a Date.
                ' For example, the 31st of January ends at 23:59:59 that day.
                Dt_To.Value = Common.GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                Dt_To.Value = New Date(Date.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' If the global fiscal year id is not numeric, this case changes nothing and both
                ' dates keep their previous values.
                If IsNumeric(Common.Global_FiscalYearId) = True Then
                    Dim cmd As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@id", Common.conn)
                    cmd.Parameters.AddWithValue("@id", Common.Global_FiscalYearId)
                    Dim cmd2 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@id", Common.conn)
                    cmd2.Parameters.AddWithValue("@id", Common.Global_FiscalYearId)
                    ' Formatting as "MMM dd, yyyy" drops any time part of the stored bound. The
                    ' end bound then gets 23:59:59 added.
                    Dt_From.Value = Date.Parse(cmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(cmd2.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel takes the main panel's exact place, and flipping both Visible flags
        ' swaps which one shows.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the setting name from column 0, and the default answer is its current
        ' value from column 1.
        Dim InputVar As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancel and a cleared box both return an empty string, so nothing is changed in either
        ' case and a setting cannot be saved as empty here.
        If InputVar = vbNullString Then Exit Sub
        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = InputVar
        ' The setting name becomes the column name, with backticks removed so it stays inside its
        ' backtick quoting. The value and the three keys go in as parameters.
        Dim cmd As MySqlCommand = New MySqlCommand("update vouchertype_reportpurchaserice set `" & Replace(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "`", "") & "`=@value where company_id=@company and fiscalyear_id=@fiscalyear and vouchertype_id=@tag", Common.conn)
        cmd.Parameters.AddWithValue("@value", InputVar)
        cmd.Parameters.AddWithValue("@company", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@tag", Me.Tag)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The unlabelled-name panel replaces the picker panel and its list is filled at once by
    ''' calling the TextChanged handler directly.
    ''' </summary>
    Private Sub Pic_Party_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Customer.Click
        Tlp_Party_n.Visible = True
        Tlp_Party.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Party_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Party_n.Click
        Tlp_Party.Visible = True
        Tlp_Party_n.Visible = False
    End Sub

    Private Sub Txt_Party_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Party_n.TextChanged
        ' Values are built into the WHERE text: ids are forced through CInt, and the typed name is
        ' escaped with MySqlHelper.EscapeString before the contains match.
        Common.FillListBox(Lst_Party_n, "customers", "customers.customer_id", "customers.customer_name", " WHERE  customers.companies_id=" & CInt(Cmb_Companies.SelectedValue) & " and customers.fiscalyear_id=" & CInt(Cmb_FiscalYear.SelectedValue) & " and vouchertype_id in (" & CInt(Party_VoucherTypeId) & ")" & " and customer_name like '%" & MySqlHelper.EscapeString(Txt_Party_n.Text) & "%' order by customer_name", "")
    End Sub

    Private Sub Pic_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Item.Click
        Tlp_Item_n.Visible = True
        Tlp_Item.Visible = False
        Txt_Item_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Item_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Item_n.Click
        Tlp_Item.Visible = True
        Tlp_Item_n.Visible = False
    End Sub

    Private Sub Txt_Item_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Item_n.TextChanged
        ' Articles here are filtered by voucher type and name only, with no company or fiscal year
        ' condition.
        Common.FillListBox(Lst_Item_n, "items", "items.item_id", "items.item_name", " WHERE vouchertype_id in (" & CInt(Article_VoucherTypeId) & ")" & " and item_name like '%" & MySqlHelper.EscapeString(Txt_Item_n.Text) & "%' order by item_name", "")
    End Sub
End Class

' Maintains tender records with an import costing sheet, inside an MDI window. On Shown the form
' checks the Open right, fills and possibly locks the fiscal year and company, and reads
' per-voucher-type settings. It then loads the ordered list of tender ids into ds_contract and
' locks the entry. Navigation, find, search results and save all show a record through Fill_All,
' which filters ds_contract's view, picks a row by RowPosition and loads the full tender.
' CostFields is the single list that Blank_All, Fill_All, SetRecordStatus and save_contract walk,
' so the money fields are cleared, loaded, locked and saved in step. Attachments are files on an
' FTP server at ftpServer_address, with one tenders_pic row each.
Imports MySql.Data.MySqlClient
Imports System.Net

Partial Public Class Frm_Tender
    Inherits System.Windows.Forms.Form

    ' The costing sheet's money fields: column of tenders, its box, and the box with its type
    ' (Commercial / FOC).
    Private ReadOnly Property CostFields As Object()()
        Get
            ' Each call builds a new array. Every first entry must be a column of tenders, and
            ' every entry with a combo also needs a column of that name plus "_Type". The last
            ' three entries have no type box, so only their amount is saved.
            Return New Object()() {
                New Object() {"EstiCost", Txt_EstiCost, Cmb_EstiCost},
                New Object() {"EstiFreight", Txt_EstiFreight, Cmb_EstiFreight},
                New Object() {"ForexRate", Txt_ForexRate, Cmb_ForexRate},
                New Object() {"CustomValuation", Txt_CustomValuation, Cmb_CustomValuation},
                New Object() {"CustomDuty", Txt_CustomDuty, Cmb_CustomDuty},
                New Object() {"SalesTax", Txt_SalesTax, Cmb_SalesTax},
                New Object() {"ACD", Txt_ACD, Cmb_ACD},
                New Object() {"RegDuty", Txt_RegDuty, Cmb_RegDuty},
                New Object() {"IncomeTax", Txt_IncomeTax, Cmb_IncomeTax},
                New Object() {"AddSalesTax", Txt_AddSalesTax, Cmb_AddSalesTax},
                New Object() {"CustomClearing", Txt_CustomClearing, Cmb_CustomClearing},
                New Object() {"SuggestedPriceExclGST", Txt_SuggestedPriceExclGST, Cmb_SuggestedPriceExclGST},
                New Object() {"ContractPriceInclGST", Txt_ContractPriceInclGST, Cmb_ContractPriceInclGST},
                New Object() {"ContractPriceGST", Txt_ContractPriceGST, Nothing},
                New Object() {"ExpenseBroughtForward", txt_ExpenseBroughtForward, Nothing},
                New Object() {"FundsReceivedBroughtForward", txt_FundsReceivedBroughtForward, Nothing}}
        End Get
    End Property

    ''' <summary>
    ''' The message is shown here, so callers only need to exit on False. A result that converts to
    ''' 0 counts as no right.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The form fills the MDI client area less 7 pixels, set as soon as its handle exists.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Tender_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DoEvents lets the form paint before the rights check and the database loads.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()
        ' Without the Open right the form is disposed and the Exit Sub keeps the setup below from
        ' touching its controls.
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"

        ' An unbounded fiscal year or company is preselected from the global default but left
        ' changeable.
        fill_fiscalyear()
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' These need numeric fiscal year and company values, so they must run after both combos
        ' are filled and selected. Each of them exits quietly otherwise.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        Blank_All()
        SetRecordStatus("lock")

        Dt_From.Checked = True
        Dt_To.Checked = True
        Dt_From.Value = Today()
        ' Today at 00:00 plus a day minus a second gives 23:59:59, so the search range covers all
        ' of today.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today()))
    End Sub

    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        ' Without numeric fiscal year and company the settings query cannot be built, so nothing
        ' is set up.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            ' Users without the Setup right lose the Setup tab.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' Otherwise the grid lists every column of vouchertype_tenders by name (from
            ' DESCRIBE), with its value from the first settings row for this company, fiscal year
            ' and voucher type, or blank when there is none.
            Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_tenders where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_tenders")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_tenders", "vouchertype_tenders")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' The pictures grid is rebuilt with a hidden id, a hidden stored file name and the visible
        ' original name. The attachment handlers read these columns by name.
        With Grd_Pics
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "tenderpic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
        End With

        ' These form-wide settings drive the customer list, attachments, ledger accounts and GST.
        ' When several rows match, the last one wins; when none match, the fields keep their
        ' previous values.
        Dim data As DataSet = MyDataSet("select * from vouchertype_tenders where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_tenders")
        For i = 0 To data.Tables(0).Rows.Count - 1
            With data.Tables(0).Rows(i)
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                fileattachment_visible = .Item("fileattachment_visible")
                ftpServer_address = .Item("ftpServer_address")
                currency_vouchertypeid = .Item("currency_vouchertypeid")
                LedgerAccHead_CoaId = .Item("LedgerAccHead_CoaId")
                GST_CoaId = .Item("GST_CoaId")
            End With
        Next
    End Sub

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' When only two forms are open (the main window and this one), the side menu is restored
        ' with 230 pixels of left padding before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' Toggles the side menu: 230 pixels of padding shows it, 0 hides it. Every open form's
        ' menu button caption is then updated to match.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only each form's top-level controls are searched, and the search stops at the first match
    ''' per form. Each form that has the control is also re-laid out, either by cascading the MDI
    ''' windows or by filling the client area.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each f As Form In My.Application.OpenForms
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each c As Control In f.Controls
                    If c.Name = ControlName Then
                        c.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            f.Left = 0
                            f.Top = 0
                            f.Width = mdiMain.DisplayRectangle.Width - 7
                            f.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Sub Blank_All()
        ' Without numeric company and fiscal year the form is left as it is.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Tender.Value = Today
        Txt_TenderNo.Text = ""
        Txt_Ref.Text = ""
        Txt_ItemDetail.Text = ""
        Txt_CustomTariffCode.Text = ""
        Txt_Remarks.Text = ""
        SlcMultiCombo_Customer.MyId = "" : SlcMultiCombo_Customer.MyText = ""
        SlcMultiCombo_Coa.MyId = "" : SlcMultiCombo_Coa.MyText = ""
        For Each Fld In CostFields
            ' The forex rate resets to 1 and every other amount to 0, so a blank sheet gives C&F
            ' local equal to C&F forex. Each type combo goes back to its first entry.
            CType(Fld(1), TextBox).Text = IIf(Fld(0) = "ForexRate", "1", "0")
            If Fld(2) IsNot Nothing Then CType(Fld(2), ComboBox).SelectedIndex = 0
        Next
        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0
        ' Derived boxes are recalculated from the cleared amounts.
        Update_Costing()
    End Sub

    ''' <summary>
    ''' The record is picked by Tender_Id if positive, else by Display_Id, else from the unfiltered
    ''' list; RowPosition then indexes that view. The filter is left applied, so callers that pass
    ''' an id clear it afterwards. The Move buttons pass only RowPosition, which indexes the whole
    ''' list ordered by display_id.
    ''' </summary>
    Private Sub Fill_All(ByVal Tender_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub

        If Tender_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "tender_id=" & Tender_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or a position outside 0 to Count-1 blanks the form instead of loading.
        If ds_contract.Tables(0).DefaultView.Count = 0 Then Blank_All() : Exit Sub
        If RowPosition < 0 Then Blank_All() : Exit Sub
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then Blank_All() : Exit Sub

        ' Both toolbars are toggled hidden while loading and toggled back after, so the two
        ' toggles must stay paired.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible
        Dim Id As Integer = ds_contract.Tables(0).DefaultView(RowPosition).Item("tender_id")
        ' Customer and account names come back as '' when there is no match, so the combos get
        ' text rather than nulls.
        Dim ds As DataSet = MyDataSet("SELECT tenders.*, ifnull(customers.customer_name,'') as customer_name, ifnull(coa.coa_name,'') as coa_name FROM tenders LEFT JOIN customers ON customers.customer_id = tenders.customer_id LEFT JOIN coa ON coa.coa_id = tenders.coa_id WHERE tenders.tender_id =" & Id, "tenders")
        With ds.Tables(0).Rows(0)
            Txt_Id.Text = .Item("tender_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Tender.Value = .Item("dated")
            Txt_TenderNo.Text = .Item("tender_no")
            Txt_Ref.Text = .Item("ref")
            Txt_ItemDetail.Text = .Item("item_detail")
            Txt_CustomTariffCode.Text = .Item("CustomTariffCode")
            Txt_Remarks.Text = .Item("Remarks")
            SlcMultiCombo_Customer.MyId = .Item("customer_id")
            SlcMultiCombo_Customer.MyText = .Item("customer_name")
            SlcMultiCombo_Coa.MyId = .Item("coa_id")
            SlcMultiCombo_Coa.MyText = .Item("coa_name")
            For Each Fld In CostFields
                ' Each cost amount and, where a type box exists, its "_Type" column are read by
                ' the column names in CostFields.
                CType(Fld(1), TextBox).Text = .Item(Fld(0))
                If Fld(2) IsNot Nothing Then CType(Fld(2), ComboBox).Text = .Item(Fld(0) & "_Type")
            Next
        End With
        Update_Costing()
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        ' The party balance and history belonged to the previous record, so they are cleared; the
        ' attachments are reloaded in id order.
        Lbl_PartyBalance.Text = 0
        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0
        Dim pics As DataSet = MyDataSet("SELECT * from tenders_pic WHERE tender_id = " & Id & " ORDER BY tenderpic_id", "tenders_pic")
        For i = 0 To pics.Tables(0).Rows.Count - 1
            Grd_Pics.Rows.Add(pics.Tables(0).Rows(i).Item("tenderpic_id"), pics.Tables(0).Rows(i).Item("pic_filename"), pics.Tables(0).Rows(i).Item("original_filename"))
        Next
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Any status other than "lock" or "unlock" changes nothing. The id boxes are locked in both
    ''' states.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        Dt_Tender.Enabled = Editable
        For Each Box As TextBox In {Txt_TenderNo, Txt_Ref, Txt_ItemDetail, Txt_CustomTariffCode, Txt_Remarks}
            If Editable Then UnLockTextbox(Box) Else LockTextbox(Box)
        Next
        For Each Fld In CostFields
            If Editable Then UnLockTextbox(Fld(1)) Else LockTextbox(Fld(1))
            If Fld(2) IsNot Nothing Then CType(Fld(2), ComboBox).Enabled = Editable
        Next
        SlcMultiCombo_Customer.Enabled = Editable
        SlcMultiCombo_Coa.Enabled = Editable
        ' The attachments panel shows only while locked, for a record with an id above 0, and when
        ' fileattachment_visible is 1.
        Panel_Pics.Visible = Not Editable And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1

        ' Locked shows Add, Delete, Edit, Find, Print and navigation; unlocked shows only Revert
        ' and Save. Grd_Results_DoubleClick reads Tb_Revert.Visible to tell whether an entry is
        ' open.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        ' The list holds only ids in display_id order for this voucher type, fiscal year and
        ' company. Fill_All and the Move buttons index into it.
        sqlCmd_contract = New MySqlCommand("SELECT tenders.tender_id, tenders.display_id FROM tenders WHERE tenders.vouchertype_id=@vouchertype_id and tenders.fiscalyear_id=@fiscalyear_id and tenders.company_id=@company_id order by tenders.display_id ASC", conn)
        sqlCmd_contract.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_contract.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_contract.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_contract = New MySqlDataAdapter(sqlCmd_contract)
        ds_contract = New DataSet
        da_contract.Fill(ds_contract, "tenders")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        SetRecordStatus("unlock")
        ' Both ids are shown now for the user, but save_contract computes them again before
        ' inserting. Display ids are numbered separately per fiscal year, company and voucher
        ' type.
        Txt_Id.Text = NextAvailableID("tenders", "tender_id", "")
        Txt_DisplayId.Text = NextAvailableID("tenders", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Dt_Tender.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Dt_Tender.Focus()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from tenders where tender_id=@tender_id", conn)
        cmd.Parameters.AddWithValue("@tender_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
        ' The tender row is removed first. Attachment files and their rows are removed afterwards,
        ' and only when attachments are enabled.
        If fileattachment_visible = 1 Then
            Dim pics As DataSet = MyDataSet("select * from tenders_pic where tender_id=" & MyConvertToDecimal(Txt_Id.Text), "tenders_pic")
            For i = 0 To pics.Tables(0).Rows.Count - 1
                Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & pics.Tables(0).Rows(i).Item("pic_filename")), FtpWebRequest)
                reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
                reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
                DirectCast(reqFTP.GetResponse(), FtpWebResponse).Close()
            Next
            ExecuteQuery("delete from tenders_pic where tender_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the list reloads, the same RowPosition shows the record that followed the deleted
        ' one. If the deleted one was last, the position is past the end and the form blanks.
        Tb_Refresh_Click(Me, Nothing)
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub revert_contract()
        Tb_Refresh_Click(Me, Nothing)
        AddorEdit = ""
        ' The record is reloaded from the database by id. After an unsaved Add the id is not in
        ' the list, so Fill_All blanks the form.
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
        SetRecordStatus("lock")
    End Sub

    Private Sub save_contract()
        If Txt_Id.Text = "" Then Exit Sub
        ' A customer id that converts to 0, or an empty tender number, stops the save.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Or Txt_TenderNo.Text = "" Then
            MsgBox("Enter customer and tender no.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Recalculated first so the C&F, landed cost and excl. GST boxes saved below match the
        ' entered amounts.
        Update_Costing()
        Dim cmd As New MySqlCommand("", conn)
        Dim Fields As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id,dated=@dated,tender_no=@tender_no,ref=@ref,customer_id=@customer_id,coa_id=@coa_id,item_detail=@item_detail,CustomTariffCode=@CustomTariffCode,Remarks=@Remarks,CF_Forex=@CF_Forex,CF_Local=@CF_Local,LandedCost=@LandedCost,LandedCostExGST=@LandedCostExGST,ContractPriceExclGST=@ContractPriceExclGST"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        cmd.Parameters.AddWithValue("@dated", Dt_Tender.Value)
        cmd.Parameters.AddWithValue("@tender_no", Txt_TenderNo.Text)
        cmd.Parameters.AddWithValue("@ref", Txt_Ref.Text)
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@coa_id", MyConvertToDecimal(SlcMultiCombo_Coa.MyId))
        cmd.Parameters.AddWithValue("@item_detail", Txt_ItemDetail.Text)
        cmd.Parameters.AddWithValue("@CustomTariffCode", Txt_CustomTariffCode.Text)
        cmd.Parameters.AddWithValue("@Remarks", Txt_Remarks.Text)
        cmd.Parameters.AddWithValue("@CF_Forex", MyConvertToDecimal(Txt_CF_Forex.Text))
        cmd.Parameters.AddWithValue("@CF_Local", MyConvertToDecimal(Txt_CF_Local.Text))
        cmd.Parameters.AddWithValue("@LandedCost", MyConvertToDecimal(Txt_LandedCost.Text))
        cmd.Parameters.AddWithValue("@LandedCostExGST", MyConvertToDecimal(Txt_LandedCostExGST.Text))
        cmd.Parameters.AddWithValue("@ContractPriceExclGST", MyConvertToDecimal(Txt_ContractPriceExclGST.Text))
        ' The SET list and its parameters are built from CostFields, so one list serves both the
        ' insert and the update.
        For Each Fld In CostFields
            Fields &= "," & Fld(0) & "=@" & Fld(0)
            cmd.Parameters.AddWithValue("@" & Fld(0), MyConvertToDecimal(CType(Fld(1), TextBox).Text))
            If Fld(2) IsNot Nothing Then
                Fields &= "," & Fld(0) & "_Type=@" & Fld(0) & "_Type"
                cmd.Parameters.AddWithValue("@" & Fld(0) & "_Type", CType(Fld(2), ComboBox).Text)
            End If
        Next
        ' AddorEdit decides the statement; any other value, such as "" after a revert, exits
        ' without writing.
        Select Case AddorEdit
            Case "Add"
                ' Ids are taken again just before inserting, so the saved ids can differ from
                ' those shown when Add was pressed.
                Txt_Id.Text = NextAvailableID("tenders", "tender_id", "")
                Txt_DisplayId.Text = NextAvailableID("tenders", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@tender_id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into tenders set tender_id=@tender_id,display_id=@display_id," & Fields
            Case "Edit"
                cmd.Parameters.AddWithValue("@tender_id", MyConvertToDecimal(Txt_Id.Text))
                cmd.CommandText = "update tenders set " & Fields & " where tender_id=@tender_id"
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        AddorEdit = ""
        ' The list is reloaded so a new record is included, then the saved record is shown by id
        ' and the filter cleared.
        Tb_Refresh_Click(Me, Nothing)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_contract()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_contract()
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' RowPosition is shared by all Move buttons, Delete and Fill_All.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        RowPosition = RowPosition - 1
        ' Stepping before the first record shows a message and clamps the position at 0 without
        ' reloading.
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Stepping past the end shows a message and clamps the position to the last row.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' On an empty list this gives -1, which Fill_All treats as out of range and blanks the
        ' form.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' Non-numeric input or 0 does nothing; any other number is looked up as a display id.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id) : ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_Tender
        ' The report is limited to the current tender by its id.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tenders.tender_id} = " & MyConvertToDecimal(Txt_Id.Text)
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        If Not Me.Created Then Exit Sub
        ' Optional conditions are added only when their box is filled or a date is checked. An
        ' unchecked date side falls back to 1901/1/1 or 2999/1/1, so a range with only one end
        ' still works. The text filter matches either item detail or tender number.
        Dim cmd As New MySqlCommand("SELECT tenders.tender_id, tenders.Display_id as Id, tenders.Dated, tenders.tender_no as 'Tender No.', tenders.ref as 'File #', customers.customer_name as Customer, tenders.item_detail as 'Details', " &
                                    "tenders.LandedCost as 'Landed Cost', tenders.ContractPriceInclGST as 'Contract Price', tenders.Remarks FROM tenders LEFT JOIN customers ON customers.customer_id = tenders.customer_id " &
                                    "WHERE tenders.vouchertype_id=@vouchertype_id and tenders.fiscalyear_id=@fiscalyear_id and tenders.company_id=@company_id" &
                                    IIf(Txt_IdFrom.Text = "", "", " and tenders.display_id>=@IdFrom") & IIf(Txt_IdTo.Text = "", "", " and tenders.display_id<=@IdTo") &
                                    IIf(Dt_From.Checked Or Dt_To.Checked, " and tenders.dated between @DtFrom and @DtTo", "") &
                                    IIf(Txt_ItemDetailFind.Text = "", "", " and (tenders.item_detail like @ItemDetail or tenders.tender_no like @ItemDetail)") & " order by tenders.dated", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' Every parameter is added even when its condition is absent; unused ones are ignored by
        ' the query.
        cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_IdTo.Text))
        cmd.Parameters.AddWithValue("@DtFrom", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        cmd.Parameters.AddWithValue("@DtTo", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        cmd.Parameters.AddWithValue("@ItemDetail", "%" & Txt_ItemDetailFind.Text & "%")
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "tenders")
        ' The grid is unbound first so the columns are rebuilt from the new result.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "tenders"
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns("tender_id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means an entry is unlocked for Add or Edit, so opening another
        ' would drop those changes.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        ' Blank_All runs first, so with no current row the form is left blank.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("tender_id").Value, 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Only active customers of Party_VoucherTypeId are listed; that id is set by
        ' Setup_VoucherType from the settings table.
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address FROM customers WHERE customers.active=1 and customers.fiscalyear_id=@fiscalyear_id AND customers.companies_id=@company_id and customers.vouchertype_id=@vouchertype_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Party_VoucherTypeId)
        cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Customer.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Customer.Table = dt
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub

    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        ' Accounts are limited to those under LedgerAccHead_CoaId, also read from the settings
        ' table.
        Dim cmd As New MySqlCommand("SELECT coa.coa_id AS Id, coa.coa_name AS Name FROM coa WHERE coa.head_coaid=@head_coaid and coa_name like @SearchText order by coa.coa_name", conn)
        cmd.Parameters.AddWithValue("@head_coaid", LedgerAccHead_CoaId)
        cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Coa.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Coa.Table = dt
        SlcMultiCombo_Coa.DisplayMember = "id"
        SlcMultiCombo_Coa.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ' C&F = estimated cost + freight (forex), times the forex rate (local); each duty and tax as a
    ' percent of the custom valuation; landed cost = C&F (local) + duties, taxes and clearing;
    ' without GST it leaves out the sales taxes; the contract price excl. GST = incl. GST - GST.
    Private Sub Update_Costing()
        ' Example: cost 1000 + freight 100 = C&F 1100 forex; at rate 2 that is 2200 local, freight
        ' 10%. A valuation of 2000 gives 90.91%. Customs 200 (10%) and sales tax 300 (15%) give a
        ' landed cost of 2700, or 2400 ex GST. A suggested price of 3000 is then a 25% margin.
        ' Incl. GST 3450 with GST 450 gives 3000 excl. GST and 15% GST.
        Dim EstiCost As Decimal = MyConvertToDecimal(Txt_EstiCost.Text)
        Dim Freight As Decimal = MyConvertToDecimal(Txt_EstiFreight.Text)
        Dim CF_Forex As Decimal = EstiCost + Freight
        Dim CF_Local As Decimal = CF_Forex * MyConvertToDecimal(Txt_ForexRate.Text)
        Dim Valuation As Decimal = MyConvertToDecimal(Txt_CustomValuation.Text)
        Txt_CF_Forex.Text = MyConvertToCurrency_X(CF_Forex, 2)
        Txt_CF_Local.Text = MyConvertToCurrency_X(CF_Local, 2)
        ' IIf evaluates both branches, so the inner IIf swaps a zero divisor for 1 to avoid a
        ' divide-by-zero, and the outer IIf then returns 0.
        Txt_EstiFreightPercent.Text = MyConvertToCurrency_X(IIf(EstiCost = 0, 0, Freight / IIf(EstiCost = 0, 1, EstiCost) * 100), 2)
        Txt_CustomValuationPercent.Text = MyConvertToCurrency_X(IIf(CF_Local = 0, 0, Valuation / IIf(CF_Local = 0, 1, CF_Local) * 100), 2)
        Dim LandedCost As Decimal = CF_Local
        For Each Pair In {New Object() {Txt_CustomDuty, Txt_CustomDutyPercent}, New Object() {Txt_SalesTax, Txt_SalesTaxPercent}, New Object() {Txt_ACD, Txt_ACDpercent},
                          New Object() {Txt_RegDuty, Txt_RegDutyPercent}, New Object() {Txt_IncomeTax, Txt_IncomeTaxPercent}, New Object() {Txt_AddSalesTax, Txt_AddSalesTaxPercent},
                          New Object() {Txt_CustomClearing, Txt_CustomClearingPercent}}
            Dim Amount As Decimal = MyConvertToDecimal(CType(Pair(0), TextBox).Text)
            CType(Pair(1), Label).Text = MyConvertToCurrency_X(IIf(Valuation = 0, 0, Amount / IIf(Valuation = 0, 1, Valuation) * 100), 2)
            LandedCost += Amount
        Next
        ' Only the sales tax and the additional sales tax count as GST here; all other duties stay
        ' in the ex-GST cost.
        Dim LandedCostExGST As Decimal = LandedCost - MyConvertToDecimal(Txt_SalesTax.Text) - MyConvertToDecimal(Txt_AddSalesTax.Text)
        Txt_LandedCost.Text = MyConvertToCurrency_X(LandedCost, 2)
        Txt_LandedCostExGST.Text = MyConvertToCurrency_X(LandedCostExGST, 2)
        Dim Suggested As Decimal = MyConvertToDecimal(Txt_SuggestedPriceExclGST.Text)
        Txt_SuggestedPriceExclGSTPercent.Text = MyConvertToCurrency_X(IIf(LandedCostExGST = 0, 0, (Suggested - LandedCostExGST) / IIf(LandedCostExGST = 0, 1, LandedCostExGST) * 100), 2)
        Dim ExclGST As Decimal = MyConvertToDecimal(Txt_ContractPriceInclGST.Text) - MyConvertToDecimal(Txt_ContractPriceGST.Text)
        Txt_ContractPriceExclGST.Text = MyConvertToCurrency_X(ExclGST, 2)
        Txt_ContractPriceGST_Percent.Text = MyConvertToCurrency_X(IIf(ExclGST = 0, 0, MyConvertToDecimal(Txt_ContractPriceGST.Text) / IIf(ExclGST = 0, 1, ExclGST) * 100), 2)
    End Sub

    ''' <summary>
    ''' Only these four controls recalculate as the user types. Other amounts are reflected when the
    ''' form blanks, fills or saves.
    ''' </summary>
    Private Sub Txt_Costing_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_EstiCost.TextChanged, Txt_EstiFreight.TextChanged, Txt_ForexRate.TextChanged, Cmb_EstiCost.SelectedIndexChanged
        Update_Costing()
    End Sub

    Private Sub Txt_Amount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_ACD.KeyPress, Txt_AddSalesTax.KeyPress, Txt_CustomClearing.KeyPress, Txt_CustomDuty.KeyPress, Txt_CustomValuation.KeyPress, Txt_EstiFreight.KeyPress, Txt_IncomeTax.KeyPress, Txt_RegDuty.KeyPress, Txt_SalesTax.KeyPress, Txt_SuggestedPriceExclGST.KeyPress
        Dim strAccept As String = "0123456789.-"
        ' Backspace passes; any key other than a digit, point or minus is dropped.
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        If strAccept.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_ShowPartyHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowPartyHistory.Click
        Cmd_ShowPartyHistory.Enabled = False
        ' The button is disabled while both loads run. The balance and the ledger use the selected
        ' customer as of now.
        Call show_partybalance(Lbl_PartyBalance, Now, MyConvertToDecimal(CStr(SlcMultiCombo_Customer.MyId)), 0, 0)
        Call Show_PartyLedger(Grd_PartyHistory, Now, MyConvertToDecimal(CStr(SlcMultiCombo_Customer.MyId)), 0, 1)
        Cmd_ShowPartyHistory.Enabled = True
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Setting DefaultTransactionToOpen_Id makes the voucher form opened next load that
        ' transaction in its Shown handler.
        Common.DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub Tb_PicsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsAdd.Click
        Dim file As New OpenFileDialog
        file.ShowDialog()
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' Files over 1048576 bytes (1 MB) are rejected.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name joins the user id with a timestamp down to milliseconds, so uploads
        ' rarely clash; the original name is saved separately for display and download.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ftpServer_address & newFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile
        ' The whole file is read into memory and uploaded before the database row is written.
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        Dim NewId As Long = NextAvailableID("tenders_pic", "tenderpic_id", "")
        Dim cmd As New MySqlCommand("insert into tenders_pic (tenderpic_id,tender_id,pic_filename,original_filename) values (@tenderpic_id,@tender_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@tenderpic_id", NewId)
        cmd.Parameters.AddWithValue("@tender_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFileName)
        cmd.Parameters.AddWithValue("@original_filename", fInfo.Name)
        cmd.ExecuteNonQuery()
        Grd_Pics.Rows.Add(NewId, newFileName, fInfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The file is deleted on the server first, then its row and the grid line.
        Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
        Dim ftpResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)
        Dim cmd As New MySqlCommand("delete from tenders_pic where tenderpic_id=@tenderpic_id", conn)
        cmd.Parameters.AddWithValue("@tenderpic_id", Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("tenderpic_id").Value)
        cmd.ExecuteNonQuery()
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        ftpResponse.Close()
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim wc As New Net.WebClient()
        wc.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        Dim saveit As New SaveFileDialog
        ' The save dialog proposes the original name, while the download uses the stored server
        ' name.
        saveit.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        If saveit.ShowDialog() <> DialogResult.OK Then Exit Sub
        If saveit.FileName = "" Then Exit Sub
        wc.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
End Class

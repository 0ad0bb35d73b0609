' Switches the customer entry screen between a read-only browsing state and an editable entry
' state, and starts or abandons a new customer record. Add_customer checks that the logged-in user
' has the Add right for this form's voucher type (Me.Tag). It then clears the form with Blank_All,
' unlocks it with SetRecordStatus("unlock"), and fills in the next customer id, display id and
' folio. The order matters: Blank_All may set the default zone that the display id and folio use,
' and the folio ends with the display id. AddorEdit records the current mode, and revert_customer
' reloads the record by its id and locks the form again.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "lock" makes the panels read-only and shows the browse buttons (Add, Edit, Delete, Find,
    ''' Print), while "unlock" enables the inputs and shows only Save and Revert. Any other string
    ''' changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        'ENABLES / DISABES THE FIELDS ACCORDING TO STATUS  
        Select Case Status
            Case "lock"
                makeTableLayoutPanelReadOnly(Tlp_1)
                makeTableLayoutPanelReadOnly(Tlp_2)
                ' The nominee panel is made read-only only when Nominee_Visible is 1.
                If Nominee_Visible = 1 Then
                    makeTableLayoutPanelReadOnly(Tlp_Nominee)
                End If

                Cmb_Active.Enabled = False
                Cmb_CustomerType.Enabled = False
                SlcMultiCombo_Zone.Enabled = False
                Cmb_Default.Enabled = False
                LockTextbox(Txt_CustomerId)
                LockTextbox(Txt_DisplayId)
                LockTextbox(Txt_Folio)
                Txt_CustomerName.Enabled = False
                Txt_Address.Enabled = False
                Txt_Cellno.Enabled = False
                Txt_PhoneNo.Enabled = False
                Txt_FaxNo.Enabled = False
                Txt_Email.Enabled = False

                SlcMultiCombo_Coa.Enabled = False

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_Print.Visible = True
                ToolStripTxt_Itembarcode.Visible = True
                ' Copy can only appear in the locked state and Paste only in the unlocked state,
                ' and each needs ClipBoard_Enabled to be 1.
                If ClipBoard_Enabled = 1 Then
                    Tb_Copy.Visible = True
                Else
                    Tb_Copy.Visible = False
                End If
                Tb_Paste.Visible = False
                Tb_OpenBal.Visible = False
                Tb_FamilyMembers.Visible = False
                Tb_Navigation.Visible = True

            Case "unlock"
                dispose_ROPanel()

                Cmb_Active.Enabled = True
                Cmb_CustomerType.Enabled = True
                SlcMultiCombo_Zone.Enabled = True
                Cmb_Default.Enabled = True
                ' The customer id and display id stay locked while editing too, so on Add they are
                ' filled only through NextAvailableID below.
                LockTextbox(Txt_CustomerId)
                LockTextbox(Txt_DisplayId)
                Txt_CustomerName.Enabled = True
                Txt_Address.Enabled = True
                Txt_Cellno.Enabled = True
                Txt_PhoneNo.Enabled = True
                Txt_FaxNo.Enabled = True
                Txt_Email.Enabled = True

                SlcMultiCombo_Coa.Enabled = True
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Copy.Visible = False
                If ClipBoard_Enabled = 1 Then
                    Tb_Paste.Visible = True
                Else
                    Tb_Paste.Visible = False
                End If

                Tb_OpenBal.Visible = True

                Tb_FamilyMembers.Visible = True
                Tb_Navigation.Visible = False
        End Select

    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add_customer()
    End Sub

    Private Sub Add_customer()
        Dim cmd As MySqlCommand
        ' ifnull turns a null right_id into 0. If no rights row exists at all, ExecuteScalar
        ' returns Nothing, which VB converts to 0 for an Integer. Either case denies access.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rdr As Integer = cmd.ExecuteScalar()
        If rdr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'INSERTS NEW PARTY AFTER CHECKING NECESSARY VALIDATIONS
        Log(Me.Tag, "ADD", "")
        ' Logging happens before this check, so an attempt with no fiscal year or company is still
        ' logged. Adding stops silently, because the id and zone queries need both selected
        ' values.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then
            Exit Sub
        End If
        ' A new record is always entered on the entry tab, even if the list tab was showing.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        End If
        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        ' An empty filter means the next customer id is taken across the whole customers table.
        Txt_CustomerId.Text = NextAvailableID("customers", "customer_id", "")
        ' This must run after Blank_All, since numbering type 2 reads the zone that Blank_All may
        ' have defaulted. The folio comes next because it appends the display id.
        NextAvailableCustomerDisplayId()
        NextAvailableCustomerFolio()
        ' AddorEdit = "Add" marks the form as holding an unsaved new record; revert_customer
        ' clears it.
        AddorEdit = "Add"
        Txt_CustomerName.Focus()
    End Sub

    Private Sub NextAvailableCustomerDisplayId()
        'TAKES MAXIMUM OF DISPLAY ID OF THE SELECTED PARENT PARTY + 1 FOR AVAILABLE ID OF DISPLAY ID OF CURRENT PARENT CHILD LEVEL
        Select Case DisplayNumberType_Id
            Case 1
                Txt_DisplayId.Text = NextAvailableID("customers", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag & "")
            Case 2
                Txt_DisplayId.Text = NextAvailableID("customers", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and zone_id=" & MyConvertToDecimal(SlcMultiCombo_Zone.MyId) & " and vouchertype_id=" & Me.Tag & "")
        End Select
    End Sub

    Private Sub NextAvailableCustomerFolio()
        ' Type 1 leaves the folio empty, and type 2 builds it as type code + uppercased first
        ' letter of the name + display id. For example, code "R", a name starting with "k" and
        ' display id "15" give "RK15". When called from Add_customer the name was just blanked, so
        ' the same values give "R15".
        Select Case FolioType_Id
            Case 1
                Txt_Folio.Text = ""
            Case 2
                Dim dsGetCustTypeCode As DataSet
                Dim strTypeCode As String
                dsGetCustTypeCode = MyDataSet("select CustomerType_Code from customer_type where customertype_id=" & MyConvertToDecimal(SlcMultiCombo_Zone.MyId), "customer_type")
                strTypeCode = ""
                ' If no customer_type row matches the zone id, the type code part is empty.
                If dsGetCustTypeCode.Tables(0).Rows.Count > 0 Then
                    strTypeCode = dsGetCustTypeCode.Tables(0).Rows(0).Item(0)
                End If
                Txt_Folio.Text = strTypeCode & UCase(Microsoft.VisualBasic.Left(Txt_CustomerName.Text, 1)) & Txt_DisplayId.Text
        End Select
    End Sub

    ''' <summary>
    ''' Besides clearing text, this resets defaults: Active Yes, Default No, credit limit 0, licence
    ''' expiry today. It also reloads the customer type and letterhead lists by calling their
    ''' DropDown handlers directly.
    ''' </summary>
    Public Sub Blank_All()
        'MAKES ALL THE FIELDS BLANK
        Txt_CustomerId.Text = ""
        Txt_Folio.Text = ""
        Txt_DisplayId.Text = ""
        Txt_Folio.Text = ""
        Txt_ContactPerson.Text = ""
        Txt_CustomerName.Text = ""
        Txt_Address.Text = ""
        Txt_Address1.Text = ""
        Txt_Address2.Text = ""
        Txt_Cellno.Text = ""
        Txt_PhoneNo.Text = ""
        Txt_FaxNo.Text = ""
        Txt_Email.Text = ""

        Cmb_Active.Text = "Yes"
        Cmb_Default.Text = "No"
        Txt_LicienceNumber.Text = ""
        Dt_LicienceExpiry.Value = Today
        Txt_NTN.Text = ""
        Txt_STN.Text = ""
        SlcMultiCombo_Coa.MyId = ""
        SlcMultiCombo_Coa.MyText = ""

        Txt_NomineeName.Text = ""
        Txt_NomineeCNIC.Text = ""
        Txt_NomineeCell.Text = ""
        Txt_NomineeContactOff.Text = ""
        Txt_NomineeContactRes.Text = ""
        Txt_NomineeEmail.Text = ""

        Txt_CreditLimit.Text = 0
        Cmb_ShowPrevBalInTrans.Text = "Yes"
        Cmb_PrintHeader.Text = "Yes"

        Cmb_customerType_DropDown(Me, Nothing)
        Cmb_LetterHead_DropDown(Me, Nothing)

        ' The configured letterhead is used if one is set; otherwise the first list item is used,
        ' and an empty list is left unselected.
        If letterhead_DefaultId > 0 Then
            ShowComboText(Cmb_LetterHead, letterhead_DefaultId)
        Else
            If Cmb_LetterHead.Items.Count > 0 Then
                Cmb_LetterHead.SelectedIndex = 0
            End If

        End If
        'fill default building & zone
        If BuildingVoucherType_Id <> 0 Then
            ' Only rows flagged defa=1 qualify, and the first returned row becomes the default
            ' building.
            Dim dsZone As DataSet
            dsZone = MyDataSet("select customertype_id,customertype_name from customer_type where VoucherType_Id=" & BuildingVoucherType_Id & " and defa=1", "customertype_name")
            If dsZone.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Building.MyId = dsZone.Tables(0).Rows(0)("customertype_id")
                SlcMultiCombo_Building.MyText = dsZone.Tables(0).Rows(0)("customertype_name")
            End If

        End If
        If ZoneVoucherType_Id <> 0 Then
            Dim dsZone2 As DataSet
            ' A default zone must also be postable and belong to the current fiscal year and
            ' company. If no row matches, the zone picker keeps its previous value, since nothing
            ' above clears it.
            dsZone2 = MyDataSet("select customertype_id,customertype_name from customer_type where VoucherType_Id=" & ZoneVoucherType_Id & " and defa=1 and ispostable=1 and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & "", "customertype_name")
            If dsZone2.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Zone.MyId = dsZone2.Tables(0).Rows(0)("customertype_id")
                SlcMultiCombo_Zone.MyText = dsZone2.Tables(0).Rows(0)("customertype_name")
            End If

        End If
        Lbl_PartyNameAddressSubscription.Text = ""
        Lbl_PartyNameAddressPriceList.Text = ""
        Lbl_PartyNameAddressStatus.Text = ""
        Lbl_PartyNameAddressOtherDetails.Text = ""
        ' The customer, history and family member grids are emptied so rows from the previous
        ' record do not show with the blank one.
        Grd_Customer.RowCount = 0
        Grd_PartyHistory.RowCount = 0
        Grd_FamilyMembers.RowCount = 0
    End Sub

    Private Sub revert_customer()
        Log(Me.Tag, "REVERT", "")
        ' The optional refresh runs before the record is reloaded, so the reload works on the
        ' refreshed data.
        If Me.AutoRefreshAfterDataManipulation = 1 Then
            Dim E As New System.EventArgs
            Tb_Refresh_Click(Me, E)
        End If
        AddorEdit = ""
        ' The record is reloaded by the id in Txt_CustomerId, which after an abandoned Add is the
        ' generated id that was never saved.
        Fill_All(Convert.ToInt64(MyConvertToDecimal(Txt_CustomerId.Text)), 0, 0, 0)
        ' Locking last restores the browse buttons, and Save and Revert are hidden again.
        SetRecordStatus("lock")
    End Sub
End Class

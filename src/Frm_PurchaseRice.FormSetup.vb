' Prepares the rice purchase entry form. When it is shown, it fits itself inside the parent MDI
' window and checks the current user's Open right for the voucher type held in Me.Tag, disposing
' itself if that right is missing. It then fills the fiscal year and company combos, loads that
' voucher type's configuration and fills the lookup combos. Setup_VoucherType must run after both
' combos have a numeric SelectedValue, and before the crop, brand and location combos are filled,
' because their filters use the voucher type ids it stores in form-level variables. The menu
' button toggles the parent's side panel and updates the button caption on every open form.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports iGreen.Controls.uControls.uLabelX
Imports slcMultiCombo.slcMultiCombo
Imports GSMCommServer
Imports BarcodeLib.Barcode.QRCode
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec.QRCodeEncoder
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Drawing2D
Imports BarcodeLib
Imports CrystalDecisions.Shared
Partial Public Class Frm_PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the parent's display area minus 7 pixels each way, so a 1000x700 display area gives a
    ''' 993x693 form at the top-left corner.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        '=================================
        'ENABLE/DISABLE this code here depending on if form is applied as mdichild or not
        '=================================
        Me.Left = 0
        Me.Top = 0
        Me.Width = DORNEMEX.mdiMain.DisplayRectangle.Width - 7
        Me.Height = DORNEMEX.mdiMain.DisplayRectangle.Height - 7
        '=================================
    End Sub

    ''' <summary>
    ''' InStr returns 0 when the text is absent, so only controls whose name contains "ROPanel"
    ''' match, and Exit For stretches just the first of them to the tab's size.
    ''' </summary>
    Private Sub Frm_PurchaseRice_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        For Each x As Control In Tab_mainEntry.Controls
            If InStr(x.Name, "ROPanel") > 0 Then
                x.Size = Tab_mainEntry.Size
                Exit For
            End If

        Next
        '==========================================================================================================================
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim rsm As DataSet
        ' Does nothing unless the form's handle exists; DoEvents then processes pending messages
        ' so the form paints before the database queries run.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()


        ' Looks up a rights row for the logged-in user name, the module equal to the voucher type
        ' id in Me.Tag, and the access type named Open; the user name is escaped before it is
        ' concatenated into the SQL.
        rsm = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(DORNEMEX.Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' No row means no Open right, so the form is disposed before anything is logged or loaded.
        If rsm.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text

        Cursor.Current = Cursors.WaitCursor
        '================================================================================================
        If DORNEMEX.mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        '================================================================================================
        fill_fiscalyear()
        ' When fiscal year is bound (flag 1), the combo is locked to the application's fiscal
        ' year; otherwise it starts at the global default and stays editable.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, DORNEMEX.FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        '================================================================================================
        fill_Companies()
        ' Same rule as fiscal year: a bound company locks the combo to the application's company.
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, DORNEMEX.Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If


        ' Must follow both combo fills, because it exits unless both selections are numeric, and
        ' it sets the Crop, Brand and Location voucher type ids used in the filters below.
        Setup_VoucherType()

        Tb_Refresh_Click(Me, e)
        Dt_From.Checked = True
        Dt_To.Checked = True

        Dt_From.Value = Today()
        ' Today plus one day minus one second is 23:59:59 today, so the From/To range covers the
        ' whole current day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, (DateAdd(DateInterval.Day, 1, Today())))

        FillComboBox(Cmb_PaymentTerms, "PaymentTerms", "PaymentTerms.PaymentTerm_Id", "PaymentTerms.PaymentTerm_Name", "", "")
        FillComboBox(Cmb_FreightTerms, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
        ' All three combos read the same customer_type table, told apart only by the voucher type
        ' id from the configuration and limited to postable rows of the selected company and
        ' fiscal year.
        FillComboBox(Cmb_CropYear, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Crop_VoucherTypeId, "")
        FillComboBox(Cmb_Brand, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Brand_VoucherTypeId, "")
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Location_VoucherTypeId, "")

        ' The form starts locked until a record is opened or a new one is begun.
        SetRecordStatus("lock")
        '=======================================================================================================

    End Sub

    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If

        Dim rspr As Integer
        Dim rsm As DataSet

        '=========================================================
        Dim cmdpr As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmdpr.Parameters.AddWithValue("@user_name", DORNEMEX.Connect_to_Application.Txt_Id.Text)
        rspr = cmdpr.ExecuteScalar
        '=================================================================================================================
        If rspr = 0 Then
            ' Without the Setup right only the Setup tab is removed; the configuration below is
            ' still loaded for normal use.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim RsO As DataSet
            RsO = MyDataSet("select * from vouchertype_purchaserice where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_purchaserice")
            ' Clearing the columns first stops repeated calls from adding duplicate Parameter
            ' Name/Value columns.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            '============================
            Dim RsStructure As DataSet
            ' DESCRIBE returns one row per table column with its name in "Field", so the grid
            ' lists every configuration column beside its value from the first configuration row;
            ' for example, 15 columns give 15 rows. The value is blank when there is no row or the
            ' value is null.
            RsStructure = MyDataSet("DESCRIBE  vouchertype_purchaserice", "vouchertype_purchaserice")
            For i = 0 To RsStructure.Tables(0).Rows.Count - 1
                Dim r As DataRow = RsStructure.Tables(0).Rows(i)
                Dim X As String = ""
                If RsO.Tables(0).Rows.Count > 0 Then
                    With RsO.Tables(0).Rows(0)
                        If Not IsDBNull(.Item(r("Field"))) Then X = .Item(r("Field"))
                    End With
                End If
                Grd_Setup.Rows.Add(r("Field"), X)
                r = Nothing
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            With Grd_Setup
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                .RowHeadersVisible = False
            End With
            '================================================================
        End If
        '--------------------------------------------------------------------------------
        '=============================================
        rsm = MyDataSet("select * from vouchertype_purchaserice where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_purchaserice")
        ' Copies each configuration column into form-level variables that later lookups use; if
        ' several rows match, the last row's values are kept.
        For i = 0 To rsm.Tables(0).Rows.Count - 1
            With rsm.Tables(0).Rows(i)
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                fileattachment_visible = .Item("fileattachment_visible")
                ftpServer_address = .Item("ftpServer_address")
                FinancialEntries = .Item("FinancialEntries")
                Article_VoucherTypeId = .Item("Article_VoucherTypeId")
                PackingMaterial_VoucherTypeId = .Item("PackingMaterial_VoucherTypeId")
                CommissionAgent_VoucherTypeId = .Item("CommissionAgent_VoucherTypeId")
                LabourContractor_VoucherTypeId = .Item("LabourContractor_VoucherTypeId")
                UnloadingContractor_VoucherTypeId = .Item("UnloadingContractor_VoucherTypeId")
                OtherServicesCont_VoucherTypeId = .Item("OtherServicesCont_VoucherTypeId")
                Weighbridge_VoucherTypeId = .Item("Weighbridge_VoucherTypeId")
                Crop_VoucherTypeId = .Item("Crop_VoucherTypeId")
                Location_VoucherTypeId = .Item("Location_VoucherTypeId")
                Brand_VoucherTypeId = .Item("Brand_VoucherTypeId")

            End With
        Next
        '-----------------------------------------------------------------------------------
        LockTextbox(Txt_BagPacking)
        LockTextbox(Txt_NetWeightKg)
        LockTextbox(Txt_NetWeightMnd)
        LockTextbox(Txt_ArticleAmount)
        LockTextbox(Txt_BagAmount)
        LockTextbox(Txt_NetAmount)
        ' Rebuilds the pictures grid with three columns: an id, a stored file name and a displayed
        ' file name. The Boolean argument is False for the first two and True for the third.
        With Grd_Pics
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "purchaserice_pic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
        End With

        If rsm.Tables(0).Rows.Count = 0 Then
            Exit Sub
            '-----------------------------------------------------
        End If
        '--------------------------------------------------------------------------------------
    End Sub



    ''' <summary>
    ''' Fills the combo from the whole fiscalyear table with no filter, using its id as value and
    ''' its name as text.
    ''' </summary>
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    ''' <summary>
    ''' Fills the combo from the whole companies table with no filter, using its id as value and its
    ''' name as text.
    ''' </summary>
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        '=================================
        'ENABLE/DISABLE code IF form is applied as mdichild
        If My.Application.OpenForms.Count = 2 Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x

            mdiMain.Panel1.Visible = True
        End If
        '=================================


        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Visibility is read from TableLayoutPanel1. A 230-pixel left padding keeps MDI children clear
    ''' of the shown panel, and 0 gives them the full width when it is hidden.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim x As New Padding
            x.Left = 0
            mdiMain.Padding = x
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Walks every open form except the one named MDIMAIN (compared in upper case) and checks only
    ''' its direct child controls. On the first match it sets the text and then either cascades all
    ''' MDI children or refits that form to the parent's display area. Forms without such a control
    ''' are left unchanged.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ControlName As String, NewText As String)

        For Each x As Form In My.Application.OpenForms
            If UCase(x.Name) <> "MDIMAIN" Then
                For Each y As Control In x.Controls
                    If y.Name = ControlName Then
                        y.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            '================================
                            x.Left = 0
                            x.Top = 0
                            x.Width = DORNEMEX.mdiMain.DisplayRectangle.Width - 7
                            x.Height = DORNEMEX.mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub

    Sub Blank_All()
        ' Leaves all fields untouched unless both company and fiscal year have a numeric
        ' selection.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Main.Value = Today()
        Txt_GpNo.Text = ""
        SlcMultiCombo_Party.MyId = ""
        SlcMultiCombo_Party.MyText = ""
        Txt_VehicleNo.Text = ""
        Txt_BltNo.Text = ""
        ' Freight terms defaults to the first entry when the list has items; the other combos are
        ' cleared to no selection.
        If Cmb_FreightTerms.Items.Count > 0 Then
            Cmb_FreightTerms.SelectedIndex = 0
        Else
            Cmb_FreightTerms.SelectedIndex = -1
        End If
        ' Numeric boxes are reset by assigning the number 0, which sets their text to "0".
        Txt_FreightAmount.Text = 0
        Cmb_PaymentTerms.SelectedIndex = -1
        SlcMultiCombo_CommissionAgent.MyId = ""
        SlcMultiCombo_CommissionAgent.MyText = ""
        Txt_CommissionAmount.Text = 0
        SlcMultiCombo_LabourContractor.MyId = ""
        SlcMultiCombo_LabourContractor.MyText = ""
        Txt_LabourAmount.Text = 0
        SlcMultiCombo_UnloadingContractor.MyId = ""
        SlcMultiCombo_UnloadingContractor.MyText = ""
        Txt_UnloadingAmount.Text = 0
        SlcMultiCombo_OtherServicesContractor.MyId = ""
        SlcMultiCombo_OtherServicesContractor.MyText = ""
        Txt_OtherServicesAmount.Text = 0
        SlcMultiCombo_Article.MyId = ""
        SlcMultiCombo_Article.MyText = ""
        Cmb_CropYear.SelectedIndex = -1
        Txt_Bags.Text = 0
        Txt_BagPacking.Text = 0
        Cmb_Location.SelectedIndex = -1
        Cmb_Brand.SelectedIndex = -1
        Txt_GrossWeight.Text = 0
        Txt_BagWeight.Text = 0
        Txt_NetWeightKg.Text = 0
        Txt_ArticleRate.Text = 0
        Txt_ArticleAmount.Text = 0
        SlcMultiCombo_BagType.MyId = ""
        SlcMultiCombo_BagType.MyText = ""
        Txt_BagRate.Text = 0
        Txt_BagAmount.Text = 0
        Txt_WeighbridgeCharges.Text = 0
        Txt_Brokery.Text = 0
        Txt_Remarks.Text = ""
        ' Setting RowCount to 0 empties the party history and pictures grids without removing
        ' their columns.
        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0
    End Sub

End Class

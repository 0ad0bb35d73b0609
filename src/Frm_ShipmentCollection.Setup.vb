' Prepares the shipment form: it sizes the window to the main window, checks the Open right, fills
' the fiscal-year and company lists, loads this voucher type's settings and sets the date range to
' the latest shipment day. Setup_VoucherType copies the settings row into shared fields such as
' Shipmenttype_VouchertypeId, DeliveryStatus_VoucherTypeId, GeoDist_VoucherType_Id and
' CityProvince_VouchertypeId. The change panels, city pickers and rate lookup all read these
' fields, so it has to run first. The rest toggles the main menu on all open forms, fills city and
' country pickers as they drop down, and sends shipment details by WhatsApp.
Imports System.Drawing.Printing

Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places the form at the main window's top-left corner and sizes it to the main window's
    ''' display area less 7 pixels each way.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub
    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Nothing is set up once the form's handle is gone.
        If Me.Created = False Then Exit Sub
        ' Lets the form paint before the queries below run.
        Application.DoEvents()

        Dim dsA As DataSet, dsB As DataSet
        ' A row here means the user holds the Open right on this form's module. Backslashes and
        ' single quotes in the user name are escaped because the name goes straight into the SQL
        ' string literal.
        dsB = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        If dsB.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Without the right the form is disposed, and Exit Sub stops setup from touching the
            ' disposed controls.
            Me.Dispose()
            Exit Sub
        End If

        Common.Log(Me.Tag, "OPEN")
        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The menu button's caption mirrors whether the main window's menu panel is showing right
        ' now.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        fill_fiscalyear()
        ' When the fiscal year is bounded, the list is fixed to FiscalYear_id and disabled;
        ' otherwise it opens on the global default. The company list below follows the same rule.
        If FiscalYear_Bounded = 1 Then
            Me.Cmb_FiscalYear.Enabled = False
            Common.ShowComboText(Me.Cmb_FiscalYear, FiscalYear_id)
        Else
            Common.ShowComboText(Me.Cmb_FiscalYear, Global_FiscalYearId)
        End If

        fill_Companies()
        If Company_Bounded = 1 Then
            Me.Cmb_Company.Enabled = False
            Common.ShowComboText(Me.Cmb_Company, Company_Id)
        Else
            Common.ShowComboText(Me.Cmb_Company, Global_CompanyId)
        End If

        ' Setup_VoucherType does nothing until both lists hold numeric ids, so it has to follow
        ' the two fills above.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)

        ' The "Selected" checkbox column is the one the tick, select-all and bulk-change handlers
        ' read.
        Common.CreateCheckBoxCol(Me.Grd_Results, "Selected", True)
        Common.CreateButtonCol(Me.Grd_Results, "Tracking", True)

        Dt_From.Checked = True
        Dt_To.Checked = True
        ' Takes the latest shipment date for this voucher type, company and fiscal year as the
        ' default search range.
        dsA = Common.MyDataSet("select max(Dated) from couriershipments where vouchertype_id=" & Me.Tag & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalYear_id=" & Cmb_FiscalYear.SelectedValue, "couriershipments")
        If dsA.Tables(0).Rows.Count > 0 Then
            Me.Dt_From.Value = IIf(TypeOf dsA.Tables(0).Rows(0).Item(0) Is DBNull, Today, dsA.Tables(0).Rows(0).Item(0))
            ' The range ends one second before the following day starts, so a latest Dated at
            ' midnight covers that whole day up to 23:59:59. A null date falls back to today.
            Me.Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, IIf(TypeOf dsA.Tables(0).Rows(0).Item(0) Is DBNull, Today, dsA.Tables(0).Rows(0).Item(0))))
        Else
            Me.Dt_From.Value = Today
            Me.Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Dt_From.Checked = False
            Dt_To.Checked = False
        End If

        ' These are the boxes Update_Charges writes, so they go through Common.LockTextbox.
        Common.LockTextbox(Txt_CourierDeliveryCharges)
        Common.LockTextbox(Txt_CourierTaxValue)
        Common.LockTextbox(Txt_CourierPickupAmount)
        Common.LockTextbox(Txt_ShipperBalance)
        Common.LockTextbox(Txt_CourierChargesTotal)
        Common.LockTextbox(Txt_ShipperTotalCharges)
        Common.LockTextbox(Txt_CourierBalance)
        Common.LockTextbox(Txt_CourierWtDiff)

        Me.Cmb_WeightDiffFind.SelectedIndex = 0
    End Sub
    Private Sub Setup_VoucherType()
        ' Also used when fiscal year or company change; it returns early until the handle exists
        ' and both ids are numeric.
        If Me.Created = False Then Exit Sub
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub

        Dim dsS As DataSet, dsT As DataSet, dsU As DataSet, dsV As DataSet, dr As DataRow

        ' Only users with the Setup right keep the Setup tab; for everyone else the tab page is
        ' removed.
        dsS = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", "rights")
        If dsS.Tables(0).Rows.Count = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            dsT = Common.MyDataSet("select * from vouchertype_couriershipments where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_couriershipments")
            ' Clearing ColumnCount first keeps repeated calls from adding the two columns again.
            Grd_Setup.ColumnCount = 0
            Common.CreateTextBoxCol(Grd_Setup, "Parameter Name", True)
            Common.CreateTextBoxCol(Grd_Setup, "Value", True)

            Dim str As String
            ' DESCRIBE yields one row per table column, with its name in "Field"; each name is
            ' shown beside its value in the first settings row, or blank when there is no such
            ' row.
            dsU = Common.MyDataSet("DESCRIBE  vouchertype_couriershipments", "vouchertype_couriershipments")
            For Each dr In dsU.Tables(0).Rows
                str = ""
                If dsT.Tables(0).Rows.Count > 0 Then
                    str = dsT.Tables(0).Rows(0).Item(dr.Item("Field")).ToString()
                End If
                Grd_Setup.Rows.Add(dr.Item("Field"), str)
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Each settings row overwrites the shared fields, so with several rows the last one wins.
        ' With none, the fields keep their earlier values.
        dsV = Common.MyDataSet("select * from vouchertype_couriershipments where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_couriershipments")
        For Each dr In dsV.Tables(0).Rows
            PrintType_Id = dr.Item("PrintType_Id")
            FinancialEntries = dr.Item("FinancialEntries")
            Shipper_VouchertypeId = dr.Item("Shipper_VouchertypeId")
            Shipmenttype_VouchertypeId = dr.Item("Shipmenttype_VouchertypeId")
            TransPositive = dr.Item("TransPositive")
            CurrencyVoucherType_Id = dr.Item("CurrencyVoucherType_Id")
            CourierCompany_VoucherTypeId = dr.Item("CourierCompany_VoucherTypeId")
            DeliveryStatus_VoucherTypeId = dr.Item("DeliveryStatus_VoucherTypeId")
            GeoDist_VoucherType_Id = dr.Item("GeoDist_VoucherType_Id")
            CityProvince_VouchertypeId = dr.Item("CityProvince_VouchertypeId")
            Country_VouchertypeId = dr.Item("Country_VouchertypeId")
        Next
        ' Without a settings row the lists below cannot be scoped, so filling and locking are
        ' skipped.
        If dsV.Tables(0).Rows.Count = 0 Then Exit Sub

        ' The entry lists and the bulk-change lists are scoped by the voucher-type ids read just
        ' above.
        Common.FillComboBox(Cmb_ShipmentType, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Shipmenttype_VouchertypeId & " order by customertype_name")
        Common.FillComboBox(Cmb_CourierCompanySentVia, "customers", "customers.customer_id", "customers.customer_name", " where active=1 and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CourierCompany_VoucherTypeId)

        Common.FillComboBox(Cmb_ChangeShipmentType, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Shipmenttype_VouchertypeId & " order by customertype_name")
        Common.FillComboBox(Cmb_ChangeDeliveryStatus, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & DeliveryStatus_VoucherTypeId & " order by customertype_name")

        ' The courier search list takes an extra "-ALL-" argument and is then shown at value 0.
        Common.FillComboBox(Cmb_CourierCompanySentViaFind, "customers", "customers.customer_id", "customers.customer_name", " where active=1 and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CourierCompany_VoucherTypeId, "-ALL-")
        Common.ShowComboText(Cmb_CourierCompanySentViaFind, 0)

        ' The charge boxes that Lookup_Rates fills, and their Charged and Diff companions, go
        ' through Common.LockTextbox.
        Common.LockTextbox(Txt_CourierCharges01)
        Common.LockTextbox(Txt_CourierCharges02)
        Common.LockTextbox(Txt_CourierCharges03)
        Common.LockTextbox(Txt_CourierCharges04)

        Common.LockTextbox(Txt_CourierCharges01_Charged)
        Common.LockTextbox(Txt_CourierCharges02_Charged)
        Common.LockTextbox(Txt_CourierCharges03_Charged)
        Common.LockTextbox(Txt_CourierCharges04_Charged)
        Common.LockTextbox(Txt_CourierChargesTotal_Charged)

        Common.LockTextbox(Txt_CourierCharges01_Diff)
        Common.LockTextbox(Txt_CourierCharges02_Diff)
        Common.LockTextbox(Txt_CourierCharges03_Diff)
        Common.LockTextbox(Txt_CourierCharges04_Diff)
        Common.LockTextbox(Txt_CourierChargesTotal_Diff)
        Common.LockTextbox(Txt_CourierChargesTotal_Diff)
    End Sub

    Private Sub fill_fiscalyear()
        Common.FillComboBox(Me.Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        Common.FillComboBox(Me.Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' With only this form and the main window open, the main menu panel is shown again with
        ' its 230-pixel left padding before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim padding1 As New Padding
            padding1.Left = 230
            mdiMain.Padding = padding1
            mdiMain.Panel1.Visible = True
        End If

        Common.Log(Me.Tag, "CLOSE")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles the main menu: a 230-pixel left padding when showing it, none when hiding it, and
    ''' the button caption is updated on every open form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim padding1 As New Padding
            padding1.Left = 230
            mdiMain.Padding = padding1
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim padding1 As New Padding
            padding1.Left = 0
            mdiMain.Padding = padding1
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For each open form other than the main window, only the form's direct child controls are
    ''' searched. At the first control with the given name its caption changes and the windows are
    ''' laid out again: cascaded when AutoCascadeWindow is 1, otherwise that form fills the main
    ''' window.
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

    ''' <summary>
    ''' Both city pickers draw from the city/province list; the country picker below uses the
    ''' country list.
    ''' </summary>
    Private Sub SlcMultiCombo_ShipperCity_Dropdown() Handles SlcMultiCombo_ShipperCity.Dropdown
        Fill_CityPicker(SlcMultiCombo_ShipperCity, CityProvince_VouchertypeId)
    End Sub

    Private Sub SlcMultiCombo_ConsigneeCity_Dropdown() Handles SlcMultiCombo_ConsigneeCity.Dropdown
        Fill_CityPicker(SlcMultiCombo_ConsigneeCity, CityProvince_VouchertypeId)
    End Sub

    Private Sub SlcMultiCombo_ConsigneeCountry_Dropdown() Handles SlcMultiCombo_ConsigneeCountry.Dropdown
        Fill_CityPicker(SlcMultiCombo_ConsigneeCountry, Country_VouchertypeId)
    End Sub

    ' Lists the postable rows of a list (cities/provinces or countries) whose name holds the typed text.
    Private Sub Fill_CityPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal ListVoucherTypeId As Integer)
        ' The list is rebuilt on each drop-down from the current typed text, which can match
        ' anywhere in the name. It is scoped to the current company and fiscal year.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id AS Id, customertype_name AS Name, customertype_code AS Code FROM customer_type WHERE ispostable=1 and vouchertype_id=@vouchertype_id and company_id=@company_id and fiscalyear_id=@fiscalyear_id and customertype_name like @SearchText order by customertype_name", conn)
        Cmd.Parameters.AddWithValue("@vouchertype_id", ListVoucherTypeId)
        Cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim Dt As New DataTable
        Dim Da As New MySql.Data.MySqlClient.MySqlDataAdapter(Cmd)
        Da.Fill(Dt)
        Picker.Table = Dt
        Picker.DisplayMember = "id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Code"}
    End Sub

    ''' <summary>
    ''' The distance band depends on both cities, so choosing either one looks the rates up again.
    ''' </summary>
    Private Sub SlcMultiCombo_ShipperCity_AfterSelectEvent() Handles SlcMultiCombo_ShipperCity.AfterSelectEvent, SlcMultiCombo_ConsigneeCity.AfterSelectEvent
        Lookup_Rates()
    End Sub

    ' Sends the shipment's details by WhatsApp to its shipper and its consignee (numbers that
    ' check4validnumber accepts), through the messaging account as the invoices are sent.
    Private Sub WA_ShipperConsignee_Text(ByVal courierShipment_id As Long)
        ' The left join keeps shipments whose consignee city is missing, giving an empty city
        ' name; an unknown id sends nothing.
        Dim Ds As DataSet = MyDataSet("SELECT couriershipments.*, ifnull(Consignee_City.customertype_name,'') `Consignee City` FROM couriershipments left outer JOIN customer_type Consignee_City ON couriershipments.consignee_city = Consignee_City.customertype_id WHERE couriershipments.courierShipment_id=" & courierShipment_id, "couriershipments")
        If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With Ds.Tables(0).Rows(0)
            ' The message has the company name, packet id, tracking id, shipper, consignee with
            ' city, and the collected amount with no decimals.
            Dim Text As String = Cmb_Company.Text & vbNewLine &
                                 "Packet Id: " & .Item("CollectPacket_Id") & vbNewLine &
                                 "Tracking Id: " & .Item("CourierTracking_Id") & vbNewLine &
                                 "Shipper: " & .Item("shipper_name") & vbNewLine &
                                 "Consignee: " & .Item("consignee_name") & " - " & .Item("Consignee City") & vbNewLine &
                                 "Amount: " & MyConvertToCurrency_X(.Item("CollectedAmount"), 0)
            ' Shipper and consignee numbers are checked separately, so a rejected number does not
            ' stop the message to the other party.
            For Each Number As String In {.Item("shipper_phone"), .Item("consignee_phone")}
                If check4validnumber(Number) Then WhatsApp_Text2(Text, Number, "WHATSAPP_API_KEY")
            Next
        End With
    End Sub

End Class

' Prepares the rice sale form when it is first shown. The form is sized to the MDI parent, and the
' current user's Open right for the voucher type held in Tag is checked and the open is logged.
' The fiscal year and company combos are then filled and preselected. Setup_VoucherType then uses
' those selections to load the voucher-type settings into shared fields and, for users with the
' Setup right, into an editable grid. The combos must be filled and selected before
' Setup_VoucherType runs, because it exits early unless both selected values are numeric.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the 'HandleCreated' event of the 'Form' control.
    ''' - Maximizes the form constraining it to fit the mdi container
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' Width and height are each 7 pixels less than the MDI parent's display rectangle, so with
        ' Left and Top at 0 the form fits inside it.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleRice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Handles the Shown event of the form.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub Frm_SaleTaxInvoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Exit if form is closing or has been closed
        If Not Created Then Exit Sub
        ' Lets pending window messages, such as painting, run before the database queries below.
        Application.DoEvents()

        'Check Rights For Open
        Dim dst_rights As DataSet
        ' The query returns a row only when the rights table links this user, this voucher type
        ' (Me.Tag) and the 'Open' access type; the user name is escaped before being placed in the
        ' SQL text.
        dst_rights = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " _
                               & "(vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' With no row the user lacks the Open right, so the form is disposed and no later setup
        ' runs.
        If dst_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        Else
            Call Log(Me.Tag, "OPEN", "")
        End If

        Lbl_FormCaption.Text = Me.Text

        Cursor.Current = Cursors.WaitCursor

        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        fill_fiscalyear()
        ' A bound value of 1 locks the combo to the fixed id; otherwise the global default is
        ' preselected and the user may change it.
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


        ' Must follow both combo fills, since it reads their SelectedValue.
        Call Setup_VoucherType()

        Call Tb_Refresh_Click(Me, e)

        Dt_From.Checked = True
        Dt_To.Checked = True
        Dt_From.Value = Today
        ' Adding one day to Today and subtracting one second gives 23:59:59 of today, so the range
        ' covers the whole current day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))

        Call revert_contract()

        ' Panel sizes are percentages of Flp_Detail; for example a 600-pixel-high Flp_Detail gives
        ' Panel_Items 390 and Panel_Extra 162 pixels.
        Me.Panel_Items.Height = Me.Flp_Detail.Height * 65 / 100
        Me.Panel_Items.Width = Me.Flp_Detail.Width * 99 / 100

        Me.Panel_Extra.Height = Me.Flp_Detail.Height * 27 / 100


    End Sub

    Private Sub Setup_VoucherType()
        If Not Created Then Exit Sub

        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub

        Dim Cmd As MySqlCommand
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " _
                               & "(vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim Has_Setup As Integer
        ' With no matching row ExecuteScalar returns Nothing, which converts to 0 here and is
        ' treated as having no Setup right.
        Has_Setup = Cmd.ExecuteScalar

        If Has_Setup = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim MasterData As DataSet
            MasterData = MyDataSet("select * from vouchertype_salerice where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_salerice")

            ' The grid is rebuilt from scratch: DESCRIBE lists every column of
            ' vouchertype_salerice, and each becomes a row holding the first settings row's value,
            ' or an empty string when there is no settings row or the value is NULL.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            Dim struc As DataSet
            struc = MyDataSet("DESCRIBE  vouchertype_salerice", "vouchertype_salerice")

            For i = 0 To struc.Tables(0).Rows.Count - 1
                Dim dr As DataRow
                dr = struc.Tables(0).Rows(i)

                Dim val As String = ""
                If MasterData.Tables(0).Rows.Count > 0 Then
                    Dim cellVal As Object = MasterData.Tables(0).Rows(0).Item(dr.Item("Field"))
                    If Not IsDBNull(cellVal) Then val = cellVal
                End If
                Grd_Setup.Rows.Add(dr.Item("Field"), val)
                dr = Nothing
            Next i

            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False

        End If

        Dim dst_salerice As DataSet
        ' Read regardless of the Setup right; if several rows match, the last row's values are the
        ' ones left in the fields, and with no rows the fields keep whatever they held before.
        dst_salerice = MyDataSet("select * from vouchertype_salerice where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_salerice")

        For i = 0 To dst_salerice.Tables(0).Rows.Count - 1
            Dim dr As DataRow
            dr = dst_salerice.Tables(0).Rows(i)

            fileattachment_visible = dr!fileattachment_visible
            ftpServer_address = dr!ftpServer_address
            FinancialEntries = dr!FinancialEntries

            Customer_VoucherTypeId = dr!Customer_VoucherTypeId
            Article_VoucherTypeId = dr!Article_VoucherTypeId
            Brand_VoucherTypeId = dr!Brand_VoucherTypeId
            Location_VoucherTypeId = dr!Location_VoucherTypeId
            LinkWith_VoucherTypeId = dr!LinkWith_VoucherTypeId
            Role_Id = dr!Role_Id
            ExtraServices_Visible = dr!ExtraServices_Visible
            crop_VoucherTypeId = dr!crop_VoucherTypeId

            PrintType_Id = dr!PrintType_Id

            dr = Nothing
        Next i
        ' Freight controls show only for Role_Id 3; otherwise they are hidden and their rows in
        ' Tlp_Totals are collapsed to zero height.
        If Role_Id = 3 Then
            Txt_FreightAmount.Visible = True
            Cmb_FreightAddLess.Visible = True
        Else
            Txt_FreightAmount.Visible = False
            Cmb_FreightAddLess.Visible = False

            ' GetPositionFromControl reports row -1 when the control is not placed in the layout,
            ' so the row style is changed only for a real row.
            If Not Tlp_Totals.GetPositionFromControl(Txt_FreightAmount).Row < 0 Then
                Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_FreightAmount).Row).Height = 0
            End If
            If Not Tlp_Totals.GetPositionFromControl(Cmb_FreightAddLess).Row < 0 Then
                Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Cmb_FreightAddLess).Row).Height = 0
            End If
        End If

        ' Without a settings row the detail grids are not set up, although the freight visibility
        ' above has already been applied.
        If dst_salerice.Tables(0).Rows.Count = 0 Then Exit Sub

        Call SetupDetailGrids()
    End Sub
    Private Sub fill_fiscalyear()

        ' Setup_VoucherType exits unless this combo and the company combo both return a numeric
        ' SelectedValue.
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()

        Call FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
End Class

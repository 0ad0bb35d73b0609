Imports MySql.Data.MySqlClient
Imports DORNEMEX.Common
Partial Public Class Frm_Schedule_PaymentReceipt
  Inherits System.Windows.Forms.Form

#Region "Form Events"
    ''' <summary>
    ''' When a schedule is open (Tb_Revert is showing), closing offers to save by running
    ''' Tb_Save_Click with the closing arguments. The close is never cancelled, so answering No, or
    ''' a save that does not finish, still lets the form close.
    ''' </summary>
    Private Sub Frm_Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Tb_Revert.Visible = True) Then
            Dim Prompt As MsgBoxResult
            Prompt = MsgBox("Schedule is open. Do you want to save ?", vbQuestion + MsgBoxStyle.YesNo)
            If Prompt = MsgBoxResult.Yes Then
                Tb_Save_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both combos are filled before any value is selected. A Bounded flag of 1 selects the fiscal
    ''' year or company held for the session; any other value selects the global default.
    ''' </summary>
    Private Sub Frm_JV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")

        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        If Common.FiscalYear_Bounded = 1 Then
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
        Else
            Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        End If

        If Common.Company_Bounded = 1 Then
            Common.ShowComboText(Cmb_Company, Common.Company_Id)
        Else
            Common.ShowComboText(Cmb_Company, Common.Global_CompanyId)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the form for the voucher type held in Me.Tag and the selected company and fiscal
    ''' year. It does nothing until the form's handle exists and both combos hold numeric values, so
    ''' events raised during loading are ignored.
    ''' </summary>
    Private Sub Setup_VoucherType()

        If Created = False Then Exit Sub
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub

        Dim cmd As MySqlCommand
        Dim HasX As Integer
        ' Returns the current user's right on this voucher type for the access type named 'Setup'.
        ' The voucher type id comes from Me.Tag and is put straight into the SQL text. The user
        ' name is passed as a parameter.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & " AND (rights.user_id = (select user_id from users where user_name=@user_name" & ") )" & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", Common.conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no rights row matches, ExecuteScalar returns Nothing, which VB converts to 0. A NULL
        ' right_id becomes 0 through ifnull. Both cases hide the Setup tab.
        HasX = cmd.ExecuteScalar

        If HasX = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim ds_Schtrans_Master As DataSet
            ds_Schtrans_Master = Common.MyDataSet("select * from vouchertype_schtrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_schtrans")
            ' Setting ColumnCount to 0 drops the old columns and their rows, so each call rebuilds
            ' the grid from scratch instead of appending to it.
            Grd_Setup.ColumnCount = 0
            Common.CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            Common.CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            Dim ds_Schtrans_Structure As DataSet
            ' DESCRIBE returns one row per table column, with the column name in "Field". This
            ' gives one grid row per settings column, in table order.
            ds_Schtrans_Structure = Common.MyDataSet("DESCRIBE  vouchertype_schtrans", "vouchertype_schtrans")

            Dim Row As DataRow
            Dim Value As String
            For Each Row In ds_Schtrans_Structure.Tables(0).Rows
                Value = ""
                ' Only the first settings row is read. The value stays blank when there is no row
                ' or when the stored value is NULL.
                If ds_Schtrans_Master.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds_Schtrans_Master.Tables(0).Rows(0).Item(Row("Field"))) Then
                    Value = ds_Schtrans_Master.Tables(0).Rows(0).Item(Row("Field"))
                End If
                Grd_Setup.Rows.Add(Row("Field"), Value)
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            Grd_Setup.RowHeadersVisible = False

        End If

        Dim ds_Schtrans As DataSet
        ds_Schtrans = Common.MyDataSet("select * from vouchertype_schtrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_schtrans")
        Dim Row_S_M As DataRow
        ' Copies the settings into form-level fields. If several rows match, the values from the
        ' last row are the ones kept.
        For Each Row_S_M In ds_Schtrans.Tables(0).Rows
            PartyVoucherType_Id = Row_S_M("PartyVoucherType_Id")
            Party_Visible = Row_S_M("Party_Visible")
            Against_VoucherTypeId = Row_S_M("Against_VoucherTypeId")

            CurrencyVoucherType_Id = Row_S_M("CurrencyVoucherType_Id")
            Currency_Visible = Row_S_M("Currency_Visible")
            CurrencyDefault_Id = Row_S_M("CurrencyDefault_Id")
            PrintType_Id = Row_S_M("PrintType_Id")

            TransActualDate_Visible = Row_S_M("TransActualDate_Visible")
            TransActualDate_Caption = Row_S_M("TransActualDate_Caption")

            TransActualAmount_Visible = Row_S_M("TransActualAmount_Visible")
            TransActualAmount_Caption = Row_S_M("TransActualAmount_Caption")

        Next

        ' Without a settings row for this company, year and voucher type, the tabs and toolbars
        ' are hidden, so nothing can be entered.
        If ds_Schtrans.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            ToolStrip1.Visible = False
            Tb_Main.Visible = False
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            ToolStrip1.Visible = True
            Tb_Main.Visible = True

            Lbl_TransActualDate.Text = TransActualDate_Caption
            Lbl_TransActualAmount.Text = TransActualAmount_Caption
            ' Only 1 and 0 are acted on. Any other value leaves the label, the control and the row
            ' height as they were.
            If TransActualDate_Visible = 1 Then
                Lbl_TransActualDate.Visible = True
                Dt_TransActualDate.Visible = True
                ' GetPositionFromControl gives -1 when the control is not placed in Tlp_2, and the
                ' guard avoids indexing RowStyles with -1. Height 32 shows the row and 0 collapses
                ' it.
                If Tlp_2.GetPositionFromControl(Lbl_TransActualDate).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_TransActualDate).Row).Height = 32
                End If
            ElseIf TransActualDate_Visible = 0 Then
                Lbl_TransActualDate.Visible = False
                Dt_TransActualDate.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_TransActualDate).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_TransActualDate).Row).Height = 0
                End If
            End If

            If TransActualAmount_Visible = 1 Then
                Lbl_TransActualAmount.Visible = True
                Txt_TransActualAmount.Visible = True
                If Tlp_2.GetPositionFromControl(Lbl_TransActualAmount).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_TransActualAmount).Row).Height = 32
                End If
            ElseIf TransActualAmount_Visible = 0 Then
                Lbl_TransActualAmount.Visible = False
                Txt_TransActualAmount.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_TransActualAmount).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_TransActualAmount).Row).Height = 0
                End If
            End If
            ' Curr_Id, SchTransD_Id and Edit_Status are created hidden. Currency is visible only
            ' when Currency_Visible is 1. Column positions follow this creation order.
            With Grd_Schedule
                .ColumnCount = 0
                .RowHeadersVisible = False
                Common.CreateTextBoxCol(Grd_Schedule, "Dated", True, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Description", True, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Curr_Id", False, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Currency", IIf(Currency_Visible = 1, True, False), 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Debit", True, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Credit", True, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "SchTransD_Id", False, 0)
                Common.CreateTextBoxCol(Grd_Schedule, "Edit_Status", False, 0)
                ' Clears any rows left from the previous company or year.
                .RowCount = 0

            End With
            SetRecordStatus("lock")

            ' Clears the find criteria so a search made under the previous company or year is not
            ' carried over.
            Txt_VoucherIdFrom.Text = ""
            Txt_VoucherIdTo.Text = ""
            SlcMultiCombo_PartyFind.MyText = ""
            SlcMultiCombo_PartyFind.MyId = ""
            Txt_Narration.Text = ""


            ' Unbinding the results grid discards the previous search results along with their
            ' columns.
            Grd_Results.DataSource = Nothing
            Grd_Results.DataMember = Nothing

            ' An unbound four-column grid. The user may resize its columns but not reorder them.
            ' Amounts are right-aligned in the fourth column.
            With Grd_PartyLedger
                .AllowUserToResizeColumns = True
                .AllowUserToOrderColumns = False
                .RowCount = 0
                .ColumnCount = 4
                .RowHeadersVisible = False

                .Columns(0).HeaderText = "Date"
                .Columns(0).Width = 70

                .Columns(1).HeaderText = "Type"
                .Columns(1).Width = 100

                .Columns(2).HeaderText = "V.No."
                .Columns(2).Width = 70

                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 110
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            ' Runs only when a settings row exists, after all grids and find fields have been
            ' reset. The -1 arguments go to Fill_Master together with the selected fiscal year and
            ' company.
            Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        End If


    End Sub


End Class

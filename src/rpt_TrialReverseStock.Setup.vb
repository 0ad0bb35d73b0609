' Decides from the rights table whether the current user may change this screen's setup, then
' reads the vouchertype_reversestock row for the selected company, the selected fiscal year and
' the voucher type held in Me.Tag. Users without the right lose Tb_Setup. Everyone else gets
' Grd_Setup rebuilt with one name and value row for each column of that table. Either way, the
' row's columns are then copied into form-level fields, so those fields reflect only the company
' and fiscal year selected when this runs.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialReverseStock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this screen's row of vouchertype_reversestock (its buttons' layouts, the vouchertypes
    ''' and the location its costing works on) and fills the setup grid for users with the Setup
    ''' right, as rpt_UpdateCost_Seq does.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Both combos must hold numeric ids. Otherwise the method leaves before any query, and the
        ' grid and fields keep what they held before.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar gives Nothing when no rights row matches, and that becomes 0 in this
        ' Integer, so a missing right and a right_id of 0 both count as no Setup right.
        Dim HasSetup As Integer = cmd.ExecuteScalar

        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reversestock where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reversestock")

        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            ' Removing every column also removes every row, so each call rebuilds the grid instead
            ' of adding to it.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per table column, with the column's name in its Field item,
            ' so the grid lists every column of vouchertype_reversestock in table order.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reversestock", "vouchertype_reversestock")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                ' With no saved row the value stays empty; with several rows, only the first row's
                ' value is shown.
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' When no row matches, these fields keep their earlier values. With several rows the last
        ' one read wins, whereas the grid shows the first.
        For Each row As DataRow In ds1.Tables(0).Rows
            vouchertype_id = row.Item("vouchertype_id")
            ProductionType_VoucherTypeId = row.Item("ProductionType_VoucherTypeId")
            PrintType3_Id = row.Item("PrintType3_Id")
            PrintType4_Id = row.Item("PrintType4_Id")
            RawMaterialVoucherType_Id = row.Item("RawMaterialVoucherType_Id")
            IssueOfMaterialVoucherType_Id = row.Item("IssueOfMaterialVoucherType_Id")
            UpdateMethod_id = row.Item("UpdateMethod_id")
            Localtion_Id = row.Item("Localtion_Id")
            SaleReturnVoucherType_Id = row.Item("SaleReturnVoucherType_Id")
            SaleVoucherType_Id = row.Item("SaleVoucherType_Id")
            PurchaseVouchertype_id = row.Item("PurchaseVouchertype_id")
            ClosingBalType_VoucherTypeId = row.Item("ClosingBalType_VoucherTypeId")
        Next
    End Sub
End Class

' Runs after the fiscal-year and company combos hold numeric ids, and uses Me.Tag as this screen's
' voucher type id in both queries. First it checks whether the current user holds the Setup right,
' then it loads the settings row for the chosen company and year. The settings grid is built only
' when the user has that right. The row's ids are copied into form fields that other code reads,
' and those ids decide which print buttons show and whether the main panel is usable.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this screen's row of vouchertype_reports (the layouts, the vouchertypes of the base
    ''' transactions and of the linked deliveries, the lists its finders read) and fills the setup
    ''' grid for users with the Setup right, as the sibling report screens do.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Both ids are sent as query parameters, so without a numeric value in each combo the
        ' routine stops and leaves the form as it was.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When the user has no matching rights row, ExecuteScalar returns Nothing, which becomes 0
        ' here and hides the setup tab.
        Dim HasSetup As Integer = cmd.ExecuteScalar

        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reports where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reports")

        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of the settings table, so the grid pairs each
            ' column name with its saved value. When no settings row exists, every value stays
            ' blank.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' With no settings row, the fields keep their earlier values. With several rows, the
        ' values from the last row are kept.
        For Each row As DataRow In ds1.Tables(0).Rows
            baseTrans_VoucherType_Id = row.Item("baseTrans_VoucherType_Id")
            Party_VoucherTypeId = row.Item("Party_VoucherTypeId")
            Item_VoucherTypeId = row.Item("Item_VoucherTypeId")
            PartyType_VoucherTypeId = row.Item("PartyType_VoucherTypeId")
            ItemType_VoucherTypeId = row.Item("ItemType_VoucherTypeId")
            location_VoucherTypeId = row.Item("location_VoucherTypeId")
            rep_VoucherTypeId = row.Item("rep_VoucherTypeId")
            middleman_VoucherTypeId = row.Item("middleman_VoucherTypeId")
            zone_VoucherTypeId = row.Item("zone_VoucherTypeId")
            PrintType1_Id = row.Item("PrintType1_Id")
            PrintType2_Id = row.Item("PrintType2_Id")
            DetailLinked_VoucherTypeId = row.Item("DetailLinked_VoucherTypeId")
            DetailLinked_crosscheck_vouchertypeid = row.Item("DetailLinked_crosscheck_vouchertypeid")
            Serialized_Inventory = row.Item("Serialized_Inventory")
        Next

        ' A print type id of 0 hides both buttons of a pair, and any other id shows them. For
        ' example, PrintType1_Id = 4 shows Cmd_General and Cmd_General_Bal.
        Cmd_General.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_General_Bal.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_Brief.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_Brief_Bal.Visible = IIf(PrintType2_Id = 0, False, True)

        ' A missing settings row hides the main panel and shows an error, but the buttons above
        ' were already set from whatever the fields held.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            MsgBox("Not properly setup", vbCritical)
        Else
            Panel_Main.Visible = True
        End If
    End Sub
End Class

' Fills two item-lookup dropdowns, keeps the weight boxes in step, and gates a find-by-id behind a
' rights check. Both dropdowns query active, postable items for the selected company and fiscal
' year, filtered by a voucher type id held in a class field. Editing bags or bag packing rewrites
' gross weight, and that change fires the net weight handler, so one keystroke updates both boxes.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_StockTransferRice
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NetWeight As System.Windows.Forms.TextBox
    Friend WithEvents Txt_BardanaWeight As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Bags As System.Windows.Forms.TextBox
    Friend WithEvents Txt_GrossWeight As System.Windows.Forms.TextBox
    Friend WithEvents SlcMultiCombo_BagType As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_BagPacking As System.Windows.Forms.TextBox
    Friend WithEvents SlcMultiCombo_ArticleFind As slcMultiCombo.slcMultiCombo

    ''' <summary>
    ''' Concatenated into the article dropdown's IN list; at its default of 0 the list matches only
    ''' items whose voucher type id is 0.
    ''' </summary>
    Dim Article_VoucherTypeId As Integer
    ''' <summary>
    ''' Plays the same role for the bag type dropdown.
    ''' </summary>
    Dim PackingMaterial_VoucherTypeId As Integer


    Private Sub SlcMultiCombo_BagType_Dropdown() Handles SlcMultiCombo_BagType.Dropdown
        ' Both selectors are pasted straight into the SQL, so a non-numeric value leaves the
        ' dropdown's current table unchanged instead of running a broken query.
        If (IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False) Then
            Exit Sub
        End If
        Dim MyCmd As MySqlCommand
        MyCmd = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name  FROM items  " _
                                     & " WHERE   items.active=1 and items.ispostable=1" _
                                     & " and items.vouchertype_Id in (" & PackingMaterial_VoucherTypeId & ") " _
                                     & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue _
                                     & " and items.companies_id=" & Cmb_Company.SelectedValue _
                                     & " and (items.item_name like @Find" _
                                     & " or items.ref like @Find)" _
                                     & " order by items.item_name", conn)
        ' Apostrophes are stripped and the text is wrapped in wildcards for a substring match on
        ' name or ref, so typing Jute searches for %Jute%.
        MyCmd.Parameters.AddWithValue("@Find", "%" & Replace(SlcMultiCombo_BagType.MyText, "'", "") & "%")
        Dim Da As New MySqlDataAdapter
        Dim dt As New DataTable
        Dim ColumnstoDisplay() As String = {}
        Da.SelectCommand = MyCmd
        Da.Fill(dt)
        SlcMultiCombo_BagType.Table = dt
        SlcMultiCombo_BagType.DisplayMember = "id"
        Dim x As Integer = 0
        ' The array grows one slot at a time to hold Id and then Name, the two columns the
        ' dropdown grid shows.
        ReDim Preserve ColumnstoDisplay(x)
        ColumnstoDisplay(x) = "Id"
        x += 1
        ReDim Preserve ColumnstoDisplay(x)
        ColumnstoDisplay(x) = "Name"
        x += 1
        SlcMultiCombo_BagType.ColumnsToDisplay = ColumnstoDisplay
    End Sub

    Private Sub Txt_GrossWeight_TextChanged(sender As Object, e As EventArgs) Handles Txt_GrossWeight.TextChanged, Txt_BardanaWeight.TextChanged
        ' Runs when either gross or bardana weight changes, including when the bags handler writes
        ' gross. For example, gross 500 and bardana 2.5 give a net of 497.5, passed to
        ' MyConvertToCurrency_X with 2 as its second argument.
        Txt_NetWeight.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_GrossWeight.Text) - MyConvertToDecimal(Txt_BardanaWeight.Text)), 2)
    End Sub

    Private Sub Txt_Bags_TextChanged(sender As Object, e As EventArgs) Handles Txt_Bags.TextChanged, Txt_BagPacking.TextChanged
        ' Gross is bags times packing per bag, so 10 bags of 50 give 500. Writing Txt_GrossWeight
        ' raises its TextChanged event, which recomputes net weight.
        Txt_GrossWeight.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Bags.Text) * MyConvertToDecimal(Txt_BagPacking.Text)), 2)
    End Sub

    Private Sub SlcMultiCombo_ArticleFind_Dropdown() Handles SlcMultiCombo_ArticleFind.Dropdown
        ' Uses the same guard as the bag type dropdown and the same query, but filters by
        ' Article_VoucherTypeId.
        If (IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False) Then
            Exit Sub
        End If
        Dim MyCmd As MySqlCommand
        MyCmd = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name  FROM items  " _
                                 & " WHERE   items.active=1 and items.ispostable=1" _
                                 & " and items.vouchertype_Id in (" & Article_VoucherTypeId & ") " _
                                 & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue _
                                 & " and items.companies_id=" & Cmb_Company.SelectedValue _
                                 & " and (items.item_name like @Find" _
                                 & " or items.ref like @Find)" _
                                 & " order by items.item_name", conn)
        MyCmd.Parameters.AddWithValue("@Find", "%" & Replace(SlcMultiCombo_ArticleFind.MyText, "'", "") & "%")
        Dim Da As New MySqlDataAdapter
        Dim dt As New DataTable
        Dim ColumnstoDisplay() As String = {}
        Da.SelectCommand = MyCmd
        Da.Fill(dt)
        SlcMultiCombo_ArticleFind.Table = dt
        SlcMultiCombo_ArticleFind.DisplayMember = "id"
        Dim x As Integer = 0
        ReDim Preserve ColumnstoDisplay(x)
        ColumnstoDisplay(x) = "Id"
        x += 1
        ReDim Preserve ColumnstoDisplay(x)
        ColumnstoDisplay(x) = "Name"
        x += 1
        SlcMultiCombo_ArticleFind.ColumnsToDisplay = ColumnstoDisplay
    End Sub

    Private Sub tb_Find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        ' Search is allowed only if a rights row links this form's Tag voucher type, the user
        ' named in Connect_to_Application.Txt_Id, and the access type named Search.
        Dim Dset As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights" _
                                             & " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                             & " WHERE (vouchertype.vouchertype_id = " & Tag & ")" _
                                             & " AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') )" _
                                             & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If Dset.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
        Else
            Log(Tag, "FIND", "")
            ' Val turns blank, cancelled or non-numeric input into 0, and Val("12abc") gives 12.
            ' The check below compares against Nothing, which for an Integer is 0, so a zero id
            ' skips the load.
            Dim Id As Integer = Val(InputBox("Enter " & Lbl_FormCaption.Text & " to find"))
            If Id <> Nothing Then
                ' The entered id goes to Fill_All as its third argument, after two zeros.
                Fill_All(0, 0, Id)
            End If
        End If
    End Sub
End Class

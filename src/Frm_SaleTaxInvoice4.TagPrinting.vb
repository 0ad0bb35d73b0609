' Builds print data and print helpers for the sale tax invoice form. PrintObvero_GroupTag turns
' one invoice's detail lines into rows of tmp_SaletaxD_GroupTag. Lines are either copied one to
' one or collapsed into a single summary line per group tag. PrintPriceTag fills temp_items with
' one row per price-tag copy taken from the invoice grid. Print_Categorised opens a Crystal report
' filtered to chosen item categories, ItemBal_CPL formats a stock balance in two units, and the
' letterhead combo is refilled from the current company and fiscal year. Both temp tables are
' cleared before they are filled.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.DateTime
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft
Imports System.Text.RegularExpressions
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the print rows for one invoice. The first query yields one row per grouptag_itemid
    ''' and grouptag pair. Each group's detail lines are then read again by tag and written either
    ''' as they are or as one line whose item_details text lists every member.
    ''' </summary>
    Private Sub PrintObvero_GroupTag(ByVal SaletaxM_Id As Int64)
        Dim i, j As Integer
        Dim prev_str As String
        Dim Str As String
        'Insert Data to tmp_SaletaxD_GroupTag
        Dim rsMain As DataSet
        ' Removes rows left by this user, and rows for this invoice from any user, so a reprint
        ' does not duplicate lines.
        Common.ExecuteQuery("delete from tmp_SaletaxD_GroupTag where user_id=" & CurrentUser_Id & " or SaletaxM_Id=" & SaletaxM_Id)
        ' One row per group: rate is summed and tax_percent maximised across the group. item_name
        ' comes from the group's own item through the left join, so it is null when
        ' grouptag_itemid matches no item. Display_Id and dated belong to the document holding the
        ' line that DcD_id points to.
        rsMain = Common.MyDataSet("SELECT distinct `saletax_d`.`grouptag`,`saletax_m`.`saletaxm_id`,`items_grouptag`.`item_name`,`items`.`Ref` ,sum(saletax_d.rate) as Rate ,max(saletax_d.tax_percent) as tax_percent, `dc_m`.`Display_Id`, `dc_m`.`dated`,saletax_d.item_id " _
                                                & " from saletax_m   INNER JOIN `saletax_d` ON `saletax_m`.`saletaxm_id`=`saletax_d`.`saletaxm_id` " _
                                                & "  INNER JOIN `customers` ON `saletax_m`.`customer_id`=`customers`.`customer_id` " _
                                                & "  INNER JOIN `vouchertype` ON `saletax_m`.`VoucherType_Id`=`vouchertype`.`vouchertype_id` " _
                                                & "  INNER JOIN `letterheads` ON `saletax_m`.`LetterHead_id`=`letterheads`.`LetterHead_id` " _
                                                & "  INNER JOIN `customer_type` `rep` ON `saletax_m`.`rep_id`=`rep`.`customertype_id` " _
                                                & "  INNER JOIN `items` ON `saletax_d`.`item_id`=`items`.`item_id` " _
                                                & "  INNER JOIN `saletax_d` `dc_d` ON `saletax_d`.`DcD_id`=`dc_d`.`saletaxd_id` " _
                                                & "  LEFT OUTER JOIN `items` `items_grouptag` ON `saletax_d`.`grouptag_itemid`=`items_grouptag`.`item_id` " _
                                                & "  INNER JOIN `saletax_m` `dc_m` ON `dc_d`.`saletaxm_id`=`dc_m`.`saletaxm_id` " _
                                                & "  where `saletax_m`.`saletaxm_id`=" & SaletaxM_Id & " " _
                                                & " group by `saletax_m`.`saletaxm_id` , `saletax_d`.`grouptag_itemid`,saletax_d.grouptag ", "saletax_m")
        Dim rstmp As DataSet
        Dim strCondition As String
        For i = 0 To rsMain.Tables(0).Rows.Count - 1
            ' A null tag needs IS NULL because an equals test against null matches nothing in SQL;
            ' text tags are escaped through SqlText before they are quoted.
            If IsDBNull(rsMain.Tables(0).Rows(i).Item(0)) Then
                strCondition = " and saletax_d.grouptag is null"
            Else
                strCondition = " and saletax_d.grouptag='" & SqlText(rsMain.Tables(0).Rows(i).Item(0)) & "'"
            End If
            ' Detail lines are filtered only by invoice and tag, ordered by seq_Id within each
            ' tag, so listed members follow entry order.
            rstmp = Common.MyDataSet("SELECT  saletax_m.saletaxm_id, saletax_d.item_id, items.item_name, items.Ref, saletax_d.qty, saletax_d.unit_equalto, saletax_d.rate, saletax_d.rate_unitequalto," _
                                        & " saletax_d.Serial, saletax_d.Attrib1, saletax_d.tax_percent, saletax_d.tax_value, saletax_d.seq_Id, dc_m.Display_Id," _
                                        & " dc_m.dated, saletax_d.grouptag_itemid, items_grouptag.item_name items_grouptag_item_name, saletax_d.grouptag " _
                                        & " from saletax_m   INNER JOIN `saletax_d` ON `saletax_m`.`saletaxm_id`=`saletax_d`.`saletaxm_id` " _
                                        & "  INNER JOIN `customers` ON `saletax_m`.`customer_id`=`customers`.`customer_id` " _
                                        & "  INNER JOIN `vouchertype` ON `saletax_m`.`VoucherType_Id`=`vouchertype`.`vouchertype_id` " _
                                        & "  INNER JOIN `letterheads` ON `saletax_m`.`LetterHead_id`=`letterheads`.`LetterHead_id` " _
                                        & "  INNER JOIN `customer_type` `rep` ON `saletax_m`.`rep_id`=`rep`.`customertype_id` " _
                                        & "  INNER JOIN `items` ON `saletax_d`.`item_id`=`items`.`item_id` " _
                                        & "  INNER JOIN `saletax_d` `dc_d` ON `saletax_d`.`DcD_id`=`dc_d`.`saletaxd_id` " _
                                        & "  LEFT OUTER JOIN `items` `items_grouptag` ON `saletax_d`.`grouptag_itemid`=`items_grouptag`.`item_id` " _
                                        & "  INNER JOIN `saletax_m` `dc_m` ON `dc_d`.`saletaxm_id`=`dc_m`.`saletaxm_id` " _
                                        & "  where `saletax_m`.`saletaxm_id`=" & SaletaxM_Id & strCondition & "  ORDER BY `saletax_m`.`saletaxm_id`, `saletax_d`.`grouptag_itemid`, `saletax_d`.`grouptag`, `saletax_d`.`seq_Id`", "saletax_m")
            ' The first detail row decides the mode: with grouptag_itemid 0 every line is copied
            ' one to one, otherwise the group collapses into one line. Rows(0) is read directly,
            ' so the query must return at least one row.
            If rstmp.Tables(0).Rows(0).Item("grouptag_itemid") = 0 Then
                For j = 0 To rstmp.Tables(0).Rows.Count - 1
                    ' item_id and qty are written as absolute values, so a line with qty -3 is
                    ' stored with 3. Serial is escaped, and Attrib1 and dated are written as MySQL
                    ' date-times.
                    Common.ExecuteQuery("insert into tmp_SaletaxD_GroupTag (saletaxm_id,item_id,item_name,item_ref,qty,unit_equalto,Rate,rate_unitequalto,Serial,Attrib1,tax_percent,tax_value,seq_Id,dc_m_Display_Id,dc_m_dated,user_id) values (" & rstmp.Tables(0).Rows(j).Item("saletaxm_id") & "," & Math.Abs(rstmp.Tables(0).Rows(j).Item("item_id")) & ",'" & SqlText(rstmp.Tables(0).Rows(j).Item("item_name")) & "','" & SqlText(rstmp.Tables(0).Rows(j).Item("Ref")) & "'," & Math.Abs(rstmp.Tables(0).Rows(j).Item("qty")) & "," & rstmp.Tables(0).Rows(j).Item("unit_equalto") & "," & rstmp.Tables(0).Rows(j).Item("rate") & "," & rstmp.Tables(0).Rows(j).Item("rate_unitequalto") & ",'" & SqlText(rstmp.Tables(0).Rows(j).Item("Serial")) & "','" & Common.MySqlDateTime(rstmp.Tables(0).Rows(j).Item("Attrib1")) & "'," & rstmp.Tables(0).Rows(j).Item("tax_percent") & "," & rstmp.Tables(0).Rows(j).Item("tax_value") & "," & rstmp.Tables(0).Rows(j).Item("seq_Id") & "," & rstmp.Tables(0).Rows(j).Item("Display_Id") & ",'" & Common.MySqlDateTime(rstmp.Tables(0).Rows(j).Item("dated")) & "'," & CurrentUser_Id & ")")
                Next
            ElseIf rstmp.Tables(0).Rows(0).Item("grouptag_itemid") <> 0 Then
                Dim iteminfo As String = ""
                For j = 0 To rstmp.Tables(0).Rows.Count - 1
                    '----Making of the Comprised iteminfo
                    If Len(iteminfo) = 0 Then
                        ' Each member adds a line of the form name [ref] x qty, then a
                        ' tab-indented lot and expiry line; qty is made positive first. Attrib1
                        ' must parse as a date, or DateTime.Parse throws.
                        iteminfo = rstmp.Tables(0).Rows(j).Item("item_name") & " [" & rstmp.Tables(0).Rows(j).Item("Ref") & "] x " & Common.MyConvertToCurrency_X(Math.Abs(rstmp.Tables(0).Rows(j).Item("qty")), 0) & vbCrLf & vbTab & " Lot: " & rstmp.Tables(0).Rows(j).Item("Serial") & vbTab & " Expiry: " & DateTime.Parse(rstmp.Tables(0).Rows(j).Item("Attrib1").ToString()).ToString("dd-MM-yyyy")
                    Else
                        ' Later members are joined with a line break, so the text never starts
                        ' with an empty line.
                        iteminfo = iteminfo & vbCrLf & rstmp.Tables(0).Rows(j).Item("item_name") & " [" & rstmp.Tables(0).Rows(j).Item("Ref") & "] x " & Common.MyConvertToCurrency_X(Math.Abs(rstmp.Tables(0).Rows(j).Item("qty")), 0) & vbCrLf & vbTab & " Lot: " & rstmp.Tables(0).Rows(j).Item("Serial") & vbTab & " Expiry: " & DateTime.Parse(rstmp.Tables(0).Rows(j).Item("Attrib1").ToString).ToString("dd-MM-yyyy")
                    End If

                Next
                ' Writes the single summary line. qty, unit_equalto and rate_unitequalto are fixed
                ' at 1, Serial and Attrib1 are blank, and seq_Id is 0. tax_value is the summed
                ' rate times the highest tax percent, e.g. rate 200 at 17 gives 34. item_ref comes
                ' from the group row's items.Ref, and the member list is stored in item_details.
                Common.ExecuteQuery("insert into tmp_SaletaxD_GroupTag (saletaxm_id,item_id,item_name,item_ref,qty,unit_equalto,Rate,rate_unitequalto,Serial,Attrib1,tax_percent,tax_value,seq_Id,dc_m_Display_Id,dc_m_dated,user_id,item_details) values (" & rsMain.Tables(0).Rows(i).Item("saletaxm_id") & "," & rsMain.Tables(0).Rows(i).Item("item_id") & ",'" & SqlText(rsMain.Tables(0).Rows(i).Item("item_name")) & "','" & SqlText(rsMain.Tables(0).Rows(i).Item("ref")) & "'," & 1 & "," & 1 & "," & rsMain.Tables(0).Rows(i).Item("rate") & "," & 1 & ",'" & "" & "','" & "" & "'," & rsMain.Tables(0).Rows(i).Item("tax_percent") & "," & rsMain.Tables(0).Rows(i).Item("rate") * rsMain.Tables(0).Rows(i).Item("tax_percent") / 100 & "," & 0 & "," & rsMain.Tables(0).Rows(i).Item("display_id") & ",'" & Common.MySqlDateTime(rsMain.Tables(0).Rows(i).Item("dated")) & "'," & CurrentUser_Id & ",'" & SqlText(iteminfo) & "')")
            End If
        Next
    End Sub



    Private Sub Upload_Pics_for_Printing()
    End Sub
    Public Function ItemBal_CPL_2(ByVal Item_id As Int64, ByVal ItemBal As Decimal) As String
        Dim rs, rsUOM As DataSet
        rs = Common.MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=2", "items_unit")
        rsUOM = Common.MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=1", "items_unit")
        '------------------------------
        Dim UOM2_id, UOM1_id As Object
        If rs.Tables(0).Rows.Count > 0 Then
            UOM2_id = rs.Tables(0).Rows(0).Item(0)
        Else
            UOM2_id = 1
        End If
        If rsUOM.Tables(0).Rows.Count > 0 Then
            UOM1_id = rsUOM.Tables(0).Rows(0).Item(0)
        Else
            UOM1_id = 1
        End If
        '-------------------------------------
        Return 0
    End Function
    ''' <summary>
    ''' Formats a stock balance as two unit figures joined by " - ", with a "- " prefix when the
    ''' balance is negative. Both conversions receive the absolute balance.
    ''' </summary>
    Public Function ItemBal_CPL(ByVal Item_id As Int64, ByVal ItemBal As Decimal) As String
        Dim rs, rsUOM As DataSet
        ' Reads the level-2 and level-1 multipliers from items_unit. ifnull turns a null
        ' multiplier into 1, and a missing row also falls back to 1 below.
        rs = Common.MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=2", "items_unit")
        rsUOM = Common.MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=1", "items_unit")
        '------------------------------
        Dim c, d As Integer
        Dim UOM2_id, UOM1_id As Object
        ' c and d are passed as 1 to both conversions.
        c = 1
        d = 1
        If rs.Tables(0).Rows.Count > 0 Then
            UOM2_id = rs.Tables(0).Rows(0).Item(0)
        Else
            UOM2_id = 1
        End If
        If rsUOM.Tables(0).Rows.Count > 0 Then
            UOM1_id = rsUOM.Tables(0).Rows(0).Item(0)
        Else
            UOM1_id = 1
        End If
        ' Example: a balance of -12 gives "- " followed by ConvertToUnit2 and ConvertToUnit1, each
        ' applied to 12.
        Return IIf(Common.MyConvertToDecimal(ItemBal) < 0, "- ", "") & Common.ConvertToUnit2(UOM1_id, UOM2_id, d, c, Math.Abs(Common.MyConvertToDecimal(ItemBal))) & " - " & Common.ConvertToUnit1(UOM1_id, UOM2_id, d, c, Math.Abs(Common.MyConvertToDecimal(ItemBal)))
    End Function
    ''' <summary>
    ''' Prints the token report for the current invoice, limited to items in the configured
    ''' categories. Nothing happens when that category list is empty.
    ''' </summary>
    Private Sub Print_Categorised()
        If Not (Len(CategorisedPrinting_CustTypeId) = 0) Then
            Dim parameterFields As New ParameterFields
            Dim pfd As New ParameterField
            Dim pvd As New ParameterDiscreteValue
            Dim pvr As New ParameterRangeValue

            pfd.ParameterFieldName = "id"
            ' The report's id parameter takes the invoice number shown in Txt_Id.
            pvd.Value = Common.MyConvertToDecimal(Txt_Id.Text)
            pfd.CurrentValues.Add(pvd)
            parameterFields.Add(pfd)

            Dim okk As New Frm_PrintPreview
            okk.rpt_Viewer.ParameterFieldInfo = parameterFields

            ' CategorisedPrinting_CustTypeId is inserted verbatim into a Crystal list, so it must
            ' already be comma-separated ids, e.g. 3,7 yields in [3,7].
            okk.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} = {?id} and {items.itemscategory_id} in [" & CategorisedPrinting_CustTypeId & "] "
            Dim d As Object = New Dsr_SaleTaxInvoicePrintBAYLANthermalToken
            ' The preview form opens as an MDI child of mdiMain.
            okk.MdiParent = mdiMain
            okk.rpt_Viewer.ReportSource = d
            ' When direct printing is on, the report goes to the printer through the viewer and
            ' the form is never shown.
            If PrintWithoutPreview_Enabled = 1 Then
                okk.rpt_Viewer.PrintReport()
            Else
                okk.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills temp_items with price-tag rows from the invoice grid, one row per unit of quantity,
    ''' using a single multi-row insert.
    ''' </summary>
    Private Sub PrintPriceTag()
        ' Deletes every row of temp_items, not only this user's.
        Common.ExecuteQuery("delete from temp_items")
        Dim i As Integer
        Dim k As Decimal
        Dim s, s2 As String
        s = ""
        s2 = ""
        Dim Newform(2, 5) As String
        For i = 0 To Grd_SaleTax.Rows.Count - 1
            With (Grd_SaleTax.Rows(i))
                '------------------

                Newform(0, 0) = "id"
                ' Local item numbers are zero-padded to five digits and quoted as text, e.g. 42
                ' becomes '00042'.
                Newform(1, 0) = "'" & Common.MyConvertToDecimal(.Cells("Item Local #").Value).ToString("00000") & "'"

                Newform(0, 1) = "part_no"
                Newform(1, 1) = "'" & SqlText(.Cells(Barcode_Caption).Value) & "'"

                Newform(0, 2) = "name"
                ' Apostrophes in names become backticks before escaping.
                Newform(1, 2) = "'" & SqlText(Replace(.Cells("Item / Product Name").Value, "'", "`")) & "'"

                Newform(0, 3) = "mrp"
                Newform(1, 3) = Common.MyConvertToDecimal(.Cells(RetailPrice_Caption).Value)

                Newform(0, 4) = "disc_rate"
                Newform(1, 4) = Common.MyConvertToDecimal(.Cells(DiscPrice_Caption).Value)

                ' Builds one value tuple in the column order id, part_no, name, mrp, disc_rate;
                ' mrp and disc_rate are written unquoted as decimals.
                Dim s4 As String = "("
                Dim j As Integer = 0
                For j = 0 To 4
                    s4 = s4 & IIf(s4 = "(", "", ",") & Newform(1, j)
                Next
                s4 = s4 & ")"
                ' Repeats the tuple once per whole unit: qty 3 gives three tag rows, qty 2.5 gives
                ' two, and zero or a negative qty gives none.
                For k = 1 To Common.MyConvertToDecimal(.Cells(Qty_Caption).Value)
                    s = s & IIf(s = "", "", ",") & s4
                Next
                '-----------------
            End With
        Next
        ' Column names come from the header cells set inside the grid loop. When the grid is
        ' empty, s stays empty and the insert below is skipped.
        For j As Integer = 0 To 4
            s2 = s2 & IIf(s2 = "", "", ",") & Newform(0, j)
        Next
        If Len(s) > 0 Then
            Common.ExecuteQuery("insert into temp_items (" & s2 & ") values " & s)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the letterhead list each time the combo opens, limited to the selected company and
    ''' fiscal year.
    ''' </summary>
    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        ' Stops when either selection is not numeric, e.g. before anything is picked, so no
        ' malformed filter is built.
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' A nonzero LetterHead_Id narrows the list to that one letterhead; 0 lists all letterheads
        ' for the company and year.
        Common.FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Company.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub
End Class

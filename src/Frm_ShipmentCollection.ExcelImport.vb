' Imports shipment rows from a worksheet named Sheet1 in a chosen Excel workbook into the
' couriershipments table, with one insert per sheet row. Import_trans first checks the user's Add
' right and that a fiscal year and company are chosen. It then loads a column layout from
' courier_manifestcolumns that maps each target field to a sheet column index, where 99 means the
' field is not imported. For each row it validates the mapped cells and collects column/value
' pairs. It resolves city, shipper, courier company, shipment type and delivery status text to
' IDs, derives a distance code, and sums rate rows to get charges, tax and the total payable.
' EscapeSqlText prepares the text placed inside quoted SQL literals, and the form's Tag, fiscal
' year and company are read again for every row.
Imports System.Data.OleDb
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports every data row of the chosen spreadsheet into couriershipments. Returns False when
    ''' the user stops, lacks rights or a row is invalid, and True only after the last row is
    ''' processed.
    ''' </summary>
    Private Function Import_trans() As Boolean
        ' The user needs an 'Add' right on the module whose id equals this form's Tag (the voucher
        ' type). If no row is found, the import stops before any dialog is shown.
        If Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & EscapeSqlText(My.Forms.Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights").Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Function
        ' Every ID and lookup below is scoped to the selected fiscal year and company, so both
        ' must be chosen.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Function
        ' When the list tab is showing, the form moves to the entry tab. On any other tab the
        ' selection is left as it is.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        ' Blank_All runs before the layout and file prompts, so its effect stays even when the
        ' user cancels one of them.
        Blank_All()
        ' ColumnList collects the "id-courier_name" lines shown in the prompt. It stays empty when
        ' exactly one layout exists.
        Dim ColumnList As String = ""
        ' Only id and courier_name are read here, to count and list the layouts. The full layout
        ' row is fetched again below by id.
        Dim l_ds As DataSet = Common.MyDataSet("select id,courier_name from courier_manifestcolumns", "courier_manifestcolumns")
        ' With exactly one column layout it is used without asking. With none or several, the user
        ' types an id from the listed "id-courier_name" lines.
        If l_ds.Tables(0).Rows.Count = 1 Then
            ' Fetches the single layout again with all its columns, since the first query held
            ' only id and courier_name. From here on l_ds.Tables(0).Rows(0) is the layout used for
            ' every sheet row.
            l_ds = Common.MyDataSet("select * from courier_manifestcolumns where id=" & l_ds.Tables(0).Rows(0).Item("id"), "courier_manifestcolumns")
            ' If the layout row is gone by the time of this second query, the import ends here.
            ' Without a row, every Rows(0) access below would fail.
            If l_ds.Tables(0).Rows.Count = 0 Then Exit Function
        Else
            ' With no layouts this loop does not run, so the prompt lists nothing and only a typed
            ' id that matches a row can go on.
            For i As Integer = 0 To l_ds.Tables(0).Rows.Count - 1
                ' Lines are joined with vbCrLf, with no separator before the first. Example:
                ' layouts 3 and 7 give "3-A" and then "7-B" on the next line.
                ColumnList += IIf(Len(ColumnList) = 0, "", vbCrLf) & l_ds.Tables(0).Rows(i).Item("id") & "-" & l_ds.Tables(0).Rows(i).Item("courier_name")
            Next
            ' InputBox returns an empty string when the user cancels, which the next check treats
            ' as stopping.
            Dim Columnid = InputBox("Please select" & vbCrLf & ColumnList)
            ' An empty or non-numeric entry cancels. The entry then goes into the query unquoted,
            ' so only a number reaches it.
            If Columnid = "" Or Not IsNumeric(Columnid) Then Exit Function
            ' The typed id may name any existing layout, whether or not it was listed.
            l_ds = Common.MyDataSet("select * from courier_manifestcolumns where id=" & Columnid, "courier_manifestcolumns")
            ' A numeric id with no matching layout ends the import without a message.
            If l_ds.Tables(0).Rows.Count = 0 Then Exit Function
        End If


        ' No filter is set on the dialog, so any file can be picked.
        Dim openFileDialog1 As New OpenFileDialog
        ' Exit Function here, like the earlier ones, returns the Boolean default False without
        ' reading anything.
        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Function
        ' Reads the workbook through the ACE OLE DB provider. With no HDR setting the first sheet
        ' row is taken as headers, so "Row #" in messages counts data rows starting at 1.
        Dim selConnStr As String = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & openFileDialog1.FileName & "'; Extended Properties=Excel 8.0;"
        Dim myConnection As New OleDbConnection(selConnStr)
        ' Only the sheet named Sheet1 is read. Any other sheet name fails here.
        Dim myCommand As New OleDbDataAdapter("select * from [Sheet1$]", myConnection)
        ' The mapping renames the filled table to TestTable, but the code below reaches it as
        ' Tables(0), so the name plays no part in the lookups.
        myCommand.TableMappings.Add("Table", "TestTable")
        ' mydata holds the whole sheet in memory before any insert. Rows are then validated and
        ' written one at a time from this snapshot.
        Dim mydata As New DataSet
        ' Fill opens and closes the connection itself when it starts closed.
        myCommand.Fill(mydata)

        ' i is the zero-based data row, and messages add 1 to it. An empty sheet skips the loop
        ' entirely and still returns True.
        For i As Integer = 0 To mydata.Tables(0).Rows.Count - 1

            Dim Query As String
            Dim Remarks As String = ""
            Dim fieldstr As String = ""
            ' a is both the count of pairs filled so far and the next free pair index. It is set
            ' to 0 again at the start of every row.
            Dim a As Integer = 0
            ' p receives the parenthesised value group built after all pairs of the row are known.
            Dim p As String
            ' vals starts as an empty two-dimensional array, and the ReDim Preserve calls below
            ' grow it one pair at a time.
            Dim vals(,) As String = {}
            Dim id As Long
            Dim Displayid As Long
            ' Both IDs are fetched for each row after the previous row's insert. Display_id is
            ' numbered within the fiscal year, company and voucher type.
            id = Common.NextAvailableID("couriershipments", "courierShipment_id", "")
            ' The display number uses the same fiscal year, company and voucher type that are
            ' stored with the row below, so each new row falls in the range it was numbered from.
            Displayid = Common.NextAvailableID("couriershipments", "display_id", "where fiscalYear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
            ' vals holds pairs, with row 0 as the column name and row 1 as the SQL literal; a
            ' counts the pairs. The pair index is the second dimension because ReDim Preserve can
            ' only grow the last dimension.
            ReDim Preserve vals(1, a)
            vals(0, a) = "courierShipment_id"
            ' Numbers assigned into the String array become text, and they are later placed into
            ' the insert without quotes.
            vals(1, a) = id
            a += 1
            ReDim Preserve vals(1, a)
            vals(0, a) = "vouchertype_id"
            ' Me.Tag goes in unquoted, so it has to hold the numeric voucher type that the rights
            ' check also used.
            vals(1, a) = Me.Tag
            a += 1
            ReDim Preserve vals(1, a)
            vals(0, a) = "fiscalYear_id"
            ' The stored ids come from SelectedValue. The text checks at the top only make sure
            ' something is chosen.
            vals(1, a) = Cmb_FiscalYear.SelectedValue
            a += 1
            ReDim Preserve vals(1, a)
            vals(0, a) = "company_id"
            vals(1, a) = Cmb_Company.SelectedValue
            a += 1
            ReDim Preserve vals(1, a)
            vals(0, a) = "Owner_Id"
            ' CurrentUser_Id is inserted unquoted as the owner of every imported row.
            vals(1, a) = CurrentUser_Id
            a += 1
            ReDim Preserve vals(1, a)
            vals(0, a) = "Display_id"
            vals(1, a) = Displayid
            a += 1

            ' These IDs carry lookup results into the distance and rate steps below. In VB a local
            ' declared inside a loop without an initialiser starts at 0 for the first row and
            ' otherwise keeps the value last assigned. An unmapped field never assigns, so its ID
            ' stays 0.
            Dim CityId_shipper As Long
            Dim CityId_Consignee As Long
            Dim CityProvinceCustId_shipper As Long
            Dim CityProvinceCustId_Consignee As Long
            Dim CustShipperId As Long
            Dim ShipmentTypeCustTypeId As Long
            Dim CourierCompanyCustId As Long


            ' Each field in the layout row holds a zero-based sheet column index, and "Col #"
            ' shows it one-based. A field is checked for null first, then for its expected kind,
            ' and the first failure ends the whole import.
            If l_ds.Tables(0).Rows(0).Item("dated") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("dated"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("dated") + 1) : Return False
            ' validate_data runs only after validate_null has passed, since the first failure
            ' returns. Both checks show the same message, so the user cannot tell which one
            ' failed.
            If l_ds.Tables(0).Rows(0).Item("dated") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("dated")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("dated") + 1) : Return False
            ' 99 marks a field the layout does not import. Its column is left out of the insert.
            If l_ds.Tables(0).Rows(0).Item("dated") <> 99 Then
                ' A pair slot is added only for mapped fields, so the number of columns in the
                ' insert depends on the layout.
                ReDim Preserve vals(1, a)
                vals(0, a) = "dated"
                ' Apostrophes become backticks before escaping, so stored text never contains an
                ' apostrophe. The same pattern applies to the text fields below.
                vals(1, a) = "'" & EscapeSqlText(MySqlDateTime(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("dated")), "'", "`"))) & "'"
                a += 1
            End If

            ' The layout field named Remarks maps the sheet's remarks text. The local string
            ' Remarks is a separate variable that later holds the value group.
            If l_ds.Tables(0).Rows(0).Item("Remarks") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Remarks"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Remarks") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Remarks") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Remarks")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Remarks") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Remarks") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Remarks"
                ' Unlike dated, this text goes in without MySqlDateTime. The same replace, escape
                ' and quote sequence is used for each text field down to CollectPacket_Id.
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Remarks")), "'", "`")) & "'"
                a += 1
            End If

            ' Each mapped field runs both checks before its pair is added. A failing field returns
            ' before any pair of its own is written, and the row's earlier pairs are never
            ' inserted.
            If l_ds.Tables(0).Rows(0).Item("shipper_name") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_name"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_name") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_name") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_name")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_name") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_name") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "shipper_name"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_name")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("shipper_phone") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_phone"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_phone") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_phone") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_phone")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_phone") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_phone") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "shipper_phone"
                ' Phone numbers are stored as quoted text, not as numbers.
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_phone")), "'", "`")) & "'"
                a += 1
            End If


            If l_ds.Tables(0).Rows(0).Item("shipper_address") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_address"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_address") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_address") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_address")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_address") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_address") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "shipper_address"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_address")), "'", "`")) & "'"
                a += 1
            End If


            ' Email text is only checked with validate_null and the "String" kind. No address
            ' format is checked here.
            If l_ds.Tables(0).Rows(0).Item("shipper_email") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_email"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_email") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_email") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_email")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_email") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_email") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "shipper_email"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_email")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("consignee_name") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_name"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_name") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_name") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_name")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_name") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_name") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_name"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_name")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("consignee_email") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_email"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_email") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_email") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_email")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_email") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_email") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_email"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_email")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("consignee_phone") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_phone") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_phone") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_phone") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_phone") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_phone"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone")), "'", "`")) & "'"
                a += 1
            End If

            ' The second phone has the same checks as the others, so when it is mapped, every row
            ' must pass validate_null for it.
            If l_ds.Tables(0).Rows(0).Item("consignee_phone2") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone2"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_phone2") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_phone2") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone2")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_phone2") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_phone2") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_phone2"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_phone2")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("consignee_address") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_address"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_address") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_address") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_address")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_address") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_address") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_address"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_address")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("CollectedAmount") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectedAmount"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectedAmount") + 1) : Return False
            ' CollectedAmount is checked with the "ZeroNumeric" kind, while Pieces and
            ' CollectPacket_Wt below use "NonZeroNumeric".
            If l_ds.Tables(0).Rows(0).Item("CollectedAmount") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectedAmount")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectedAmount") + 1) : Return False
            ' Declared before the mapping check so the total below sees 0 when the field is not
            ' imported. Numeric fields are inserted unquoted, as read from the sheet.
            Dim CollectedAmount As Decimal = 0.0
            If l_ds.Tables(0).Rows(0).Item("CollectedAmount") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CollectedAmount"
                ' The raw cell value is inserted unquoted, so it must read as a number for the SQL
                ' to hold together.
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectedAmount"))
                ' Assigning the cell Object to a Decimal converts it at run time. This copy feeds
                ' the payable total.
                CollectedAmount = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectedAmount"))
                a += 1
            End If

            ' CollectPacket_Id is stored as quoted text despite its Id suffix. It is not looked up
            ' anywhere.
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectPacket_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectPacket_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Id") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CollectPacket_Id"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Id")), "'", "`")) & "'"
                a += 1
            End If


            If l_ds.Tables(0).Rows(0).Item("Product_Description") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Product_Description"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Product_Description") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Product_Description") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Product_Description")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Product_Description") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Product_Description") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Product_Description"
                vals(1, a) = "'" & EscapeSqlText(Replace(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Product_Description")), "'", "`")) & "'"
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("Pieces") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pieces"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pieces") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Pieces") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pieces")), "NonZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pieces") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Pieces") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Pieces"
                ' Pieces only goes into the insert. It plays no part in the charge figures.
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pieces"))
                a += 1
            End If

            ' CollectPacketWt is declared before its checks, so an unmapped weight stays 0 and
            ' both rate lookups then compare 0 against Weightfrom.
            Dim CollectPacketWt As Decimal = 0.0
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt")), "NonZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CollectPacket_Wt"
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt"))
                a += 1
                ' This weight, in the sheet's unit, is multiplied by 1000 in the rate queries.
                CollectPacketWt = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CollectPacket_Wt"))
            End If


            ' The city checks run before the lookup, so an empty cell is reported by validate_null
            ' rather than by a failed name match.
            If l_ds.Tables(0).Rows(0).Item("shipper_city") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_city"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_city") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_city") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_city")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_city") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_city") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "shipper_city"
                ' The city is matched by name among city/province types. head_coaid of the city
                ' row is then used to fetch its parent province. An unknown city rejects the row,
                ' while a missing parent leaves the province ID at 0. With several matches the
                ' first row wins.
                Dim ds8 As DataSet = Common.MyDataSet("select * from customer_type where vouchertype_id=" & CityProvince_VouchertypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_city"))) & "'", "customer_type")
                If ds8.Tables(0).Rows.Count > 0 Then
                    ' The stored value is the numeric customertype_id, not the city name from the
                    ' sheet.
                    vals(1, a) = ds8.Tables(0).Rows(0).Item("customertype_id")
                    CityId_shipper = ds8.Tables(0).Rows(0).Item("customertype_id")
                    ' head_coaid is put unquoted into the second query, so the parent lookup needs
                    ' a numeric head_coaid.
                    ds8 = Common.MyDataSet("select * from customer_type where vouchertype_id=" & CityProvince_VouchertypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_id=" & ds8.Tables(0).Rows(0).Item("head_coaid"), "customer_type")
                    If ds8.Tables(0).Rows.Count > 0 Then CityProvinceCustId_shipper = ds8.Tables(0).Rows(0).Item("customertype_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_city") + 1) : Return False
                End If
                ' a moves on only after vals(1, a) is filled. For an unknown city the function has
                ' already returned.
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("consignee_city") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_city"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_city") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_city") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_city")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_city") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("consignee_city") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "consignee_city"
                ' This is the same two-step city-then-province lookup as for the shipper, kept in
                ' separate variables for the distance code.
                Dim ds9 As DataSet = Common.MyDataSet("select * from customer_type where vouchertype_id=" & CityProvince_VouchertypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("consignee_city"))) & "'", "customer_type")
                If ds9.Tables(0).Rows.Count > 0 Then
                    vals(1, a) = ds9.Tables(0).Rows(0).Item("customertype_id")
                    CityId_Consignee = ds9.Tables(0).Rows(0).Item("customertype_id")
                    ds9 = Common.MyDataSet("select * from customer_type where vouchertype_id=" & CityProvince_VouchertypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_id=" & ds9.Tables(0).Rows(0).Item("head_coaid"), "customer_type")
                    If ds9.Tables(0).Rows.Count > 0 Then CityProvinceCustId_Consignee = ds9.Tables(0).Rows(0).Item("customertype_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("consignee_city") + 1) : Return False
                End If
                a += 1
            End If

            ' The shipper column holds a display number as text, and it is checked as "String"
            ' before the lookup.
            If l_ds.Tables(0).Rows(0).Item("shipper_id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("shipper_id") <> 99 Then
                ReDim Preserve vals(1, a)
                ' customers is filtered on companies_id, while the customer_type queries filter on
                ' company_id.
                vals(0, a) = "shipper_id"
                ' The shipper is matched by its display_id text, not by name.
                Dim ds10 As DataSet = Common.MyDataSet("select * from customers where vouchertype_id=" & Shipper_VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and display_id='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("shipper_id"))) & "'", "customers")
                If ds10.Tables(0).Rows.Count > 0 Then
                    ' The insert stores customer_id, and CustShipperId selects the shipper's own
                    ' rate rows further down.
                    vals(1, a) = ds10.Tables(0).Rows(0).Item("customer_id")
                    CustShipperId = ds10.Tables(0).Rows(0).Item("customer_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("shipper_id") + 1) : Return False
                End If
                a += 1
            End If

            ' The courier company column holds a name, although its target field is
            ' CourierCompany_Id.
            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierCompany_Id"
                ' The courier company is matched by customer_name among customers of the
                ' courier-company voucher type.
                Dim ds11 As DataSet = Common.MyDataSet("select * from customers where vouchertype_id=" & CourierCompany_VoucherTypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_name='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Id"))) & "'", "customers")
                If ds11.Tables(0).Rows.Count > 0 Then
                    vals(1, a) = ds11.Tables(0).Rows(0).Item("customer_id")
                    ' CourierCompanyCustId selects the courier company's rate rows in the first
                    ' charge lookup. If the field is unmapped it stays 0.
                    CourierCompanyCustId = ds11.Tables(0).Rows(0).Item("customer_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCompany_Id") + 1) : Return False
                End If
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("ShipmentType_Id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("ShipmentType_Id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "ShipmentType_Id"
                ' The shipment type is matched by name. Its ID also selects which rate rows the
                ' charge lookups use.
                Dim ds12 As DataSet = Common.MyDataSet("select * from customer_type where vouchertype_id=" & Shipmenttype_VouchertypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("ShipmentType_Id"))) & "'", "customer_type")
                If ds12.Tables(0).Rows.Count > 0 Then
                    vals(1, a) = ds12.Tables(0).Rows(0).Item("customertype_id")
                    ' ShipmentTypeCustTypeId is used by both charge lookups, and an unmapped type
                    ' leaves it at 0.
                    ShipmentTypeCustTypeId = ds12.Tables(0).Rows(0).Item("customertype_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("ShipmentType_Id") + 1) : Return False
                End If
                a += 1
            End If


            If l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "DeliveryStatus_Id"
                ' The delivery status is matched by name. An unknown status rejects the row.
                Dim ds13 As DataSet = Common.MyDataSet("select * from customer_type where vouchertype_id=" & DeliveryStatus_VoucherTypeId & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name='" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id"))) & "'", "customer_type")
                If ds13.Tables(0).Rows.Count > 0 Then
                    ' The delivery status ID goes only into the insert and feeds no later step.
                    vals(1, a) = ds13.Tables(0).Rows(0).Item("customertype_id")
                Else
                    MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("DeliveryStatus_Id") + 1) : Return False
                End If
                a += 1
            End If


            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt") + 1) : Return False
            Dim CourierCompanyWt As Decimal = 0.0
            If l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierCompany_Wt"
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt"))
                a += 1
                CourierCompanyWt = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCompany_Wt"))
            End If

            If l_ds.Tables(0).Rows(0).Item("PerPickup_Rate") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("PerPickup_Rate"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("PerPickup_Rate") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("PerPickup_Rate") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("PerPickup_Rate")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("PerPickup_Rate") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("PerPickup_Rate") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "PerPickup_Rate"
                ' PerPickup_Rate is stored as read. Pickup_Amount is not derived from it but comes
                ' from its own column.
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("PerPickup_Rate"))
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("Pickup_Amount") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Amount"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pickup_Amount") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Pickup_Amount") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Amount")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pickup_Amount") + 1) : Return False
            Dim PickupAmount As Decimal = 0.0
            If l_ds.Tables(0).Rows(0).Item("Pickup_Amount") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Pickup_Amount"
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Amount"))
                ' PickupAmount enters both SubTotal and the payable total.
                PickupAmount = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Amount"))
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("Packing_Charges") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Packing_Charges"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Packing_Charges") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Packing_Charges") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Packing_Charges")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Packing_Charges") + 1) : Return False
            Dim PackingCharges As Decimal = 0.0
            If l_ds.Tables(0).Rows(0).Item("Packing_Charges") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Packing_Charges"
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Packing_Charges"))
                PackingCharges = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Packing_Charges"))
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("Pickup_Count") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Count"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pickup_Count") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Pickup_Count") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Count")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("Pickup_Count") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("Pickup_Count") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "Pickup_Count"
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("Pickup_Count"))
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("CourierTracking_Id") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierTracking_Id"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierTracking_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierTracking_Id") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierTracking_Id")), "String") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierTracking_Id") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierTracking_Id") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierTracking_Id"
                ' This text is escaped, but unlike the other text fields its apostrophes are not
                ' turned into backticks, so an apostrophe is kept in the stored value.
                vals(1, a) = "'" & EscapeSqlText(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierTracking_Id"))) & "'"
                a += 1
            End If

            ' Distance code from the looked-up IDs: 4 when both cities match, 3 when the provinces
            ' differ, 2 when the province matches but the city differs. Example: shipper city 10
            ' and consignee city 12, both under province 1, give 2. If both city fields are mapped
            ' to 99 their IDs stay 0 and compare equal, giving 4.
            Dim ShipmentCharges As Integer = 0
            If CityId_shipper = CityId_Consignee Then
                ShipmentCharges = 4
            ElseIf Not CityProvinceCustId_shipper = CityProvinceCustId_Consignee Then
                ShipmentCharges = 3
            ElseIf CityProvinceCustId_shipper = CityProvinceCustId_Consignee Then
                ShipmentCharges = 2
            End If
            Dim ship_GeoDist_id As Long = 0
            ' The code is matched against display_id of the geographic-distance types for this
            ' company and year. If none matches, ship_GeoDist_id stays 0 and the rate lookups
            ' below use 0.
            Dim ds50 As DataSet = Common.MyDataSet("select customertype_id from customer_type where Company_Id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & GeoDist_VoucherType_Id & " and display_id=" & ShipmentCharges, "customer_type")
            ' If several distance types match, the id from the first row is used.
            If ds50.Tables(0).Rows.Count > 0 Then
                ship_GeoDist_id = ds50.Tables(0).Rows(0).Item("customertype_id")
            End If

            Dim CourierChargeQ As DataSet
            ' Sums every rate row whose Weightfrom is at or below the packet weight times 1000, so
            ' rates are cumulative across bands. Example: weight 1.5 gives 1500, and bands
            ' starting at 0 and 1000 both add to the total. An aggregate without GROUP BY always
            ' returns one row, and ifnull turns "no match" into 0, so this If always runs. Result
            ' columns by position are 0 DeliveryChg, 1 FuelSurcharge and 2 GST.
            CourierChargeQ = Common.MyDataSet("select ifnull(sum(DeliveryChg),0),ifnull(sum(FuelSurcharge),0),ifnull(sum(GST),0) from customer_shipmentcharges where customer_id=" & CourierCompanyCustId & " and ShipmentType_CustTypeId=" & ShipmentTypeCustTypeId & " and " & MyConvertToDecimal(CollectPacketWt) * 1000 & " >= Weightfrom  and GeoDist_CustTypeId=" & ship_GeoDist_id, "customer_shipmentcharges")
            If CourierChargeQ.Tables(0).Rows.Count > 0 Then
                ReDim Preserve vals(1, a)
                ' The three summed columns are stored in order as CourierCharges_01, _02 and _03.
                vals(0, a) = "CourierCharges_01"
                ' Courier-company charges are stored rounded through MyConvertToCurrency_X with 2
                ' places.
                vals(1, a) = MyConvertToCurrency_X(CourierChargeQ.Tables(0).Rows(0).Item(0), 2)
                a += 1
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierCharges_02"
                vals(1, a) = MyConvertToCurrency_X(CourierChargeQ.Tables(0).Rows(0).Item(1), 2)
                a += 1
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierCharges_03"
                vals(1, a) = MyConvertToCurrency_X(CourierChargeQ.Tables(0).Rows(0).Item(2), 2)
                a += 1
            End If

            If l_ds.Tables(0).Rows(0).Item("CourierCharges_04") <> 99 AndAlso Not validate_null(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCharges_04"))) Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCharges_04") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierCharges_04") <> 99 AndAlso Not validate_data(mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCharges_04")), "ZeroNumeric") Then MsgBox("Not valid data at Row # " & i + 1 & " Col # " & l_ds.Tables(0).Rows(0).Item("CourierCharges_04") + 1) : Return False
            If l_ds.Tables(0).Rows(0).Item("CourierCharges_04") <> 99 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "CourierCharges_04"
                ' CourierCharges_04 is not computed. It comes straight from its sheet column when
                ' mapped and is otherwise left out of the insert.
                vals(1, a) = mydata.Tables(0).Rows(i).Item(l_ds.Tables(0).Rows(0).Item("CourierCharges_04"))
                a += 1
            End If

            ' Same lookup as above but with the shipper's own rate rows. These values drive the
            ' charges, tax and payable amount stored for the customer. Unlike the courier-company
            ' values they are stored without the 2-place conversion.
            CourierChargeQ = Common.MyDataSet("select ifnull(sum(DeliveryChg),0),ifnull(sum(FuelSurcharge),0),ifnull(sum(GST),0) from customer_shipmentcharges where customer_id=" & CustShipperId & " and ShipmentType_CustTypeId=" & ShipmentTypeCustTypeId & " and " & MyConvertToDecimal(CollectPacketWt) * 1000 & " >= Weightfrom  and GeoDist_CustTypeId=" & ship_GeoDist_id, "customer_shipmentcharges")
            ' Delivery and GST start at 0 and are overwritten from the shipper sums. They feed
            ' SubTotal and the payable total.
            Dim Delivery As Decimal = 0.0
            Dim GST As Decimal = 0.0
            ' This is always true for the same reason as the courier-company lookup. So
            ' DeliveryCharges, Tax_Value, Tax_Percent and StandardCharges are always in the
            ' insert.
            If CourierChargeQ.Tables(0).Rows.Count > 0 Then
                ReDim Preserve vals(1, a)
                vals(0, a) = "DeliveryCharges"
                vals(1, a) = CourierChargeQ.Tables(0).Rows(0).Item(0)
                Delivery = CourierChargeQ.Tables(0).Rows(0).Item(0)
                a += 1
                ReDim Preserve vals(1, a)
                vals(0, a) = "Tax_Value"
                vals(1, a) = CourierChargeQ.Tables(0).Rows(0).Item(2)
                GST = CourierChargeQ.Tables(0).Rows(0).Item(2)
                a += 1
                ReDim Preserve vals(1, a)
                vals(0, a) = "Tax_Percent"
                ' The summed delivery comes back as an Object and is compared with 0 through late
                ' binding. ifnull makes it 0 rather than DBNull when no rate row matched.
                If CourierChargeQ.Tables(0).Rows(0).Item(0) = 0 Then
                    vals(1, a) = 0
                Else
                    ' Tax as a percentage of delivery. Example: GST 34 on delivery 200 gives 17.
                    ' The zero check above avoids dividing by zero when no shipper rate matched.
                    vals(1, a) = (CourierChargeQ.Tables(0).Rows(0).Item(2) / CourierChargeQ.Tables(0).Rows(0).Item(0)) * 100
                End If

                a += 1
                ReDim Preserve vals(1, a)
                vals(0, a) = "StandardCharges"
                ' StandardCharges is delivery plus tax. Example: 200 + 34 = 234.
                vals(1, a) = CourierChargeQ.Tables(0).Rows(0).Item(0) + CourierChargeQ.Tables(0).Rows(0).Item(2)
                a += 1
            End If
            ' SubTotal holds the same sum used in the payable line below. It is not added to vals,
            ' so the table receives only Total_Payable.
            Dim SubTotal As Decimal = Delivery + GST + PickupAmount + PackingCharges
            Dim totalpayable As Decimal
            ' Charges minus the amount collected, so a negative value means more was collected
            ' than charged. Example: collected 1000, delivery 200, GST 34, pickup 50, packing 16
            ' give 300 - 1000 = -700. Fields mapped to 99 count as 0 here because their variables
            ' are declared before the mapping check.
            totalpayable = 0 - (CollectedAmount - (Delivery + GST + PickupAmount + PackingCharges))
            ' Total_Payable is always the last pair, after every mapped and computed field.
            ReDim Preserve vals(1, a)
            vals(0, a) = "Total_Payable"
            vals(1, a) = totalpayable
            a += 1
            ' Builds one "(v1,v2,...)" group from the values in insertion order. Remarks starts
            ' empty for each row, so the insert carries a single group.
            p = "("
            ' Only the first a pairs are read. With a pairs the loop stops at index a - 1, which
            ' is the last filled slot.
            For j As Integer = 0 To a - 1
                ' Values are joined exactly as stored: quoted text for text fields and bare text
                ' for numbers and IDs. Example: the values 5, 2 and 'abc' give (5,2,'abc').
                p = p & IIf(p = "(", "", ",") & vals(1, j)
            Next
            p = p & ")"
            ' Remarks is the empty string at this point, so it becomes just p.
            Remarks = Remarks & IIf(Remarks = "", "", ",") & p
            ' This is always true because p holds at least "()", so every row that gets this far
            ' is inserted.
            If Len(Remarks) > 0 Then
                ' The column list is built in the same order as the values, so each name lines up
                ' with its value by position.
                For k As Integer = 0 To a - 1
                    ' fieldstr starts empty for each row because of its initialiser, so names
                    ' never carry over from the previous row.
                    fieldstr = fieldstr & IIf(fieldstr = "", "", ",") & vals(0, k)
                Next
                ' Example: the columns courierShipment_id and vouchertype_id with values 5 and 2
                ' give insert into couriershipments (courierShipment_id,vouchertype_id) values
                ' (5,2).
                Query = "insert into couriershipments (" & fieldstr & ") values " & Remarks

                ' Each row is inserted as soon as it passes. A later invalid row ends the import
                ' with False, but rows already inserted are not undone here.
                ExecuteQuery(Query)
            End If
            ' Setting vals to Nothing drops the pairs, and the next row's first ReDim Preserve
            ' then creates a new array.
            vals = Nothing
        Next i
        ' Reached only when every row has been processed.
        myConnection.Close()
        ' True means every row was inserted. Any earlier stop returned False, either through
        ' Return False or as the default of Exit Function.
        Return True

    End Function

    ''' <summary>
    ''' Makes a value usable inside single quotes: backslashes are doubled and apostrophes are
    ''' doubled. Example: a\b'c becomes a\\b''c. Convert.ToString turns Nothing and DBNull into an
    ''' empty string.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As Object) As String
        ' Backslashes are doubled before apostrophes are, so the apostrophe step adds no backslash
        ' that could then be doubled. Each added character is escaped exactly once.
        Return Replace(Replace(Convert.ToString(value), "\", "\\"), "'", "''")
    End Function

End Class

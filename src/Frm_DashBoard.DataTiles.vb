' Builds dashboard tiles at run time as panels and grids placed into a flow container, styled by
' copying template labels already on the form. Draw_Tile_DataGrid is the main path. It first
' removes any earlier control for the same panel id. It then lays out a coloured title, a side
' strip and a grid, picks a query by task code, binds the returned DataSet and sizes the columns.
' Several task codes read per-user temporary balance tables, and each runs the matching fill
' routine first when its ready flag is False. Draw_Tile_DrCrBal builds a fixed four-label account
' tile and Draw_Tile_Job a tender grid; neither returns its control.
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a panel that is already parented to MyParent. The colour arguments are strings
    ''' holding numeric ARGB values, which Color.FromArgb receives after conversion to Integer, so a
    ''' non-numeric string fails the conversion. Tile_Id is a comma-separated id list placed inside
    ''' each query's IN (...) clause. An empty Tile_Id skips every query and the grid styling.
    ''' Location_id is only used by STK2.
    ''' </summary>
    Private Function Draw_Tile_DataGrid(ByVal MyParent As Object, ByVal Sz As System.Drawing.Size, ByVal Panel_BG_Color As String, ByVal Panel_FG_Color As String, ByVal Tile_BGcolor As String, ByVal Tile_FGcolor As String, ByVal Panel_Id As Decimal, ByVal Panel_Text As String, ByVal Period_Text As String, ByVal RefreshTime As Integer, ByVal ShowNextUpdateDetails As Boolean, ByVal Tile_Id As String, ByVal Location_id As Long, ByVal TaskToDo As String) As Panel
        ' Runs before the new panel exists, so only a control from an earlier call can match this
        ' id, which is the same text later given to the new panel as its Name.
        Me.dispose_Control_in_Flp(MyParent, CStr(Panel_Id))
        Dim DataGrid As DataGridView
        Dim DynamicData As System.Data.DataSet
        Dim Lbl_Panel_Table_Title As Label
        Dim lbl_Left As Label

        Dim New_pnl As New Panel
        New_pnl.Parent = MyParent
        New_pnl.Size = Sz
        New_pnl.BackColor = Color.FromArgb(Panel_BG_Color)
        New_pnl.ForeColor = Color.FromArgb(Panel_FG_Color)
        ' The Decimal id becomes the panel's Name as text; this is the same key passed to
        ' dispose_Control_in_Flp at the top.
        New_pnl.Name = Panel_Id
        ' Tag holds the next refresh deadline, RefreshTime minutes after drawing: RefreshTime 15
        ' at 10:00 stores 10:15, and 0 stores the drawing time itself.
        New_pnl.Tag = DateAdd(DateInterval.Minute, RefreshTime, Now)
        New_pnl.Visible = True

        Lbl_Panel_Table_Title = New Label
        Lbl_Panel_Table_Title.Parent = New_pnl
        Lbl_Panel_Table_Title.BackColor = Color.FromArgb(Tile_BGcolor)
        Lbl_Panel_Table_Title.ForeColor = Color.FromArgb(Tile_FGcolor)
        ' Title anchor, height, font and alignment are copied from the designer label
        ' Lbl_DataGrid, so restyling that label restyles every grid tile title.
        Lbl_Panel_Table_Title.Anchor = Me.Lbl_DataGrid.Anchor
        Lbl_Panel_Table_Title.Height = Me.Lbl_DataGrid.Height
        Lbl_Panel_Table_Title.Width = Sz.Width - 6
        Lbl_Panel_Table_Title.Top = 0
        ' The title starts at x=7, right beside the 7-pixel side strip built next.
        Lbl_Panel_Table_Title.Left = 7
        Lbl_Panel_Table_Title.Font = Me.Lbl_DataGrid.Font
        Lbl_Panel_Table_Title.TextAlign = Me.Lbl_DataGrid.TextAlign
        Lbl_Panel_Table_Title.Text = Panel_Text
        Lbl_Panel_Table_Title.Visible = True

        lbl_Left = New Label
        lbl_Left.Parent = New_pnl
        ' The strip is filled with the tile foreground colour, and its BackColor is reused later
        ' for grid text, row selection and column headers, so all of them follow Tile_FGcolor.
        lbl_Left.BackColor = Color.FromArgb(Tile_FGcolor)
        lbl_Left.Height = New_pnl.Height
        lbl_Left.Width = 7
        lbl_Left.Top = 0
        lbl_Left.Left = 0
        lbl_Left.Visible = True

        DataGrid = New DataGridView
        DataGrid.Parent = New_pnl
        ' The grid fills the area under the title. For a 400x300 tile with a 25-pixel title it is
        ' 389 wide and 268 high and sits at (8, 29), leaving 3 pixels at the right and bottom.
        DataGrid.Height = New_pnl.Height - Lbl_Panel_Table_Title.Height - 7
        DataGrid.Width = Sz.Width - 11
        DataGrid.Top = Lbl_Panel_Table_Title.Height + 4
        DataGrid.Left = 8
        DataGrid.BorderStyle = BorderStyle.None
        DataGrid.Font = Me.Lbl_Company.Font
        DataGrid.BackgroundColor = System.Drawing.Color.White
        DataGrid.ForeColor = lbl_Left.BackColor
        ' Stays Nothing when Tile_Id is empty or TaskToDo matches no case, leaving the grid
        ' unbound.
        DynamicData = Nothing

        If Tile_Id <> "" Then
            ' Each case builds its own SQL, binds the result and sets widths. DataMember must name
            ' a table of the returned DataSet, so each case passes the same string to MyDataSet
            ' and to DataMember.
            Select Case TaskToDo
                Case "STK2"
                    ' The temporary stock table holds rows per user. The fill routine runs only
                    ' when the ready flag is False; otherwise the query reads the rows already
                    ' present for CurrentUser_Id.
                    If Me.StockBalances2Col_Ready = False Then Run_StockBal2Col_All()
                    ' MySQL FORMAT(...,2) returns text with two decimals and thousand separators,
                    ' so Balance holds strings, not numbers.
                    DynamicData = MyDataSet("select item_name `Article`, format(sum(QtyC),2) `Balance` from tmp_stktrialclosingonly where Item_id in (" & Tile_Id & ") and locationD_id=" & Location_id & " and user_id=" & CurrentUser_Id & " group by Item_id,locationD_id", "tmp_stktrialclosingonly")
                    ' Clearing both properties before rebinding keeps DataMember from being
                    ' checked against a source that lacks that table.
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "tmp_stktrialclosingonly"
                    ' Columns exist only once binding has generated them, and the guard skips
                    ' sizing when nothing was bound. Columns(1) is also the last column here,
                    ' because the query yields exactly two.
                    If DataGrid.Columns.Count > 0 Then
                        DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                        DataGrid.Columns(DataGrid.Columns.Count - 1).Width = 120
                        ' The first column takes the remaining width: a 389-pixel grid gives 389 -
                        ' 120 - 20 = 249 pixels.
                        DataGrid.Columns(0).Width = DataGrid.Width - DataGrid.Columns(1).Width - 20
                    End If

                Case "ACC2"
                    ' Same pattern as STK2 against the two-column account balance table; rows are
                    ' joined to coa for the name and limited to CurrentUser_Id.
                    If Me.AccountBalances2Col_Ready = False Then Run_AccountBal2Col_All()
                    DynamicData = MyDataSet("select coa_name `Account`, format(sum(balance),2) `Balance` from tmp_acctrialclosingbalonly inner join coa on tmp_acctrialclosingbalonly.coa_id=coa.coa_id where tmp_acctrialclosingbalonly.coa_id in (" & Tile_Id & ") and tmp_acctrialclosingbalonly.user_id=" & CurrentUser_Id & " group by tmp_acctrialclosingbalonly.coa_id order by coa_name", "tmp_acctrialclosingbalonly")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "tmp_acctrialclosingbalonly"
                    If DataGrid.Columns.Count > 0 Then
                        DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                        DataGrid.Columns(DataGrid.Columns.Count - 1).Width = 120
                        DataGrid.Columns(0).Width = DataGrid.Width - DataGrid.Columns(1).Width - 20
                    End If

                Case "LINKED_DOC"
                    ' Reads the link settings for the chosen voucher types. Only the first row's
                    ' master and cross-check voucher-type lists are used below, and with no rows
                    ' the grid stays unbound.
                    DynamicData = MyDataSet("select * from vouchertype_trans where vouchertype_id in (" & Tile_Id & ") and fiscalyear_id=" & FiscalYear_id & " and Company_Id=" & Company_Id, "vouchertype_trans")
                    If DynamicData.Tables(0).Rows.Count > 0 Then
                        'ONLY THOSE are not cross checked with ***linked_crosscheck_vouchertypeid*** & Qty from master doc not from both
                        DynamicData = MyDataSet("SELECT DATE_FORMAT(saletax_m.dated,'%b %d, %y') AS `Date`,concat(letterheads.Short_Code,'-',saletax_m.display_id) as Id,customers.customer_name as Party ,format(sum((((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_d.item_id=saletax_d_1.item_id and saletax_m_1.vouchertype_id in (" & DynamicData.Tables(0).Rows(0)("MasterLinked_crosscheck_vouchertypeid") & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))" & " *rate*tax_percent/100)" & "+" & "( " & "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_d.item_id=saletax_d_1.item_id and saletax_m_1.vouchertype_id in (" & DynamicData.Tables(0).Rows(0)("MasterLinked_crosscheck_vouchertypeid") & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))" & "*rate )" & "),2) as Amount " & " FROM " & " saletax_d " & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & " INNER Join customers ON (saletax_m.customer_id = customers.customer_id) " & " INNER Join letterheads ON (saletax_m.letterhead_id = letterheads.letterhead_id) " & " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & " and (saletax_m.VoucherType_Id in (" & DynamicData.Tables(0).Rows(0)("MasterLinked_VoucherTypeId") & ")) " & " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_d.item_id=saletax_d_1.item_id and saletax_m_1.vouchertype_id in (" & DynamicData.Tables(0).Rows(0)("MasterLinked_crosscheck_vouchertypeid") & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))<>0 " & " group by saletax_m.saletaxm_Id", "saletax_d")
                        DataGrid.DataSource = Nothing
                        DataGrid.DataMember = Nothing
                        DataGrid.DataSource = DynamicData
                        DataGrid.DataMember = "saletax_d"
                        If DataGrid.Columns.Count > 0 Then
                            DataGrid.Columns("Date").Width = 80
                            DataGrid.Columns("Id").Width = 55
                            DataGrid.Columns("Amount").Width = 110
                            ' Party takes what the fixed columns leave: a 389-pixel grid gives 389
                            ' - 80 - 55 - 110 - 20 = 124 pixels. Columns are looked up by the SQL
                            ' aliases, so renaming an alias breaks these lines.
                            DataGrid.Columns("Party").Width = DataGrid.Width - DataGrid.Columns("Date").Width - DataGrid.Columns("Id").Width - DataGrid.Columns("Amount").Width - 20
                            ' The last column is Amount, so this centres the amounts.
                            DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                        End If
                    End If

                Case "DOC"
                    ' Same shape as LINKED_DOC but on full quantities, limited to documents dated
                    ' between Dt_From and Dt_To, which are placed inside quotes as text. Qty 10,
                    ' rate 50 and tax 17 give 500*0.17 + 500 = 585.00.
                    DynamicData = MyDataSet("SELECT DATE_FORMAT(saletax_m.dated,'%b %d, %y') AS `Date`,concat(letterheads.Short_Code,'-',saletax_m.display_id) as Id,customers.customer_name as Party ,format(sum((((abs(saletax_d.Qty)) ) *rate*tax_percent/100)+( ((abs(saletax_d.Qty)) )*rate )),2) as Amount " & " FROM " & " saletax_d " & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & " INNER Join customers ON (saletax_m.customer_id = customers.customer_id) " & " INNER Join letterheads ON (saletax_m.letterhead_id = letterheads.letterhead_id) " & " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & " and (saletax_m.VoucherType_Id in (" & Tile_Id & ")) " & " and saletax_m.dated between '" & Dt_From & "' and '" & Dt_To & "' " & " group by saletax_m.saletaxm_Id", "saletax_d")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "saletax_d"
                    If DataGrid.Columns.Count > 0 Then
                        DataGrid.Columns("Date").Width = 80
                        DataGrid.Columns("Id").Width = 55
                        DataGrid.Columns("Amount").Width = 110
                        DataGrid.Columns("Party").Width = DataGrid.Width - DataGrid.Columns("Date").Width - DataGrid.Columns("Id").Width - DataGrid.Columns("Amount").Width - 20
                        DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                    End If

                Case "ACC4"
                    If Me.AccountBalances4Col_Ready = False Then Run_AccountBal4Col_All()
                    ' C/Bal. is derived per account as ob + dr - cr: an opening 100 with debits 50
                    ' and credits 30 shows 120.00.
                    DynamicData = MyDataSet("select coa_name `Account`, format(sum(ob),2) `O/Bal.`,format(sum(dr),2) `DR.`,format(sum(cr),2) `CR.`,format(sum(ob+dr-cr),2) `C/Bal.` from tmp_acctrial4col inner join coa on tmp_acctrial4col.coa_id=coa.coa_id where tmp_acctrial4col.coa_id in (" & Tile_Id & ") and tmp_acctrial4col.user_id=" & CurrentUser_Id & " group by tmp_acctrial4col.coa_id order by coa_name", "tmp_acctrial4col")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "tmp_acctrial4col"
                    If DataGrid.Columns.Count > 0 Then
                        ' Columns 1 to 4 are the four amount columns, each fixed at 120 pixels and
                        ' centred.
                        For f As Integer = 1 To 4
                            DataGrid.Columns(f).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            DataGrid.Columns(f).Width = 120
                        Next
                        ' Account gets the remainder: a 589-pixel grid leaves 589 - 480 - 20 = 89
                        ' pixels.
                        DataGrid.Columns(0).Width = DataGrid.Width - DataGrid.Columns(1).Width - DataGrid.Columns(2).Width - DataGrid.Columns(3).Width - DataGrid.Columns(4).Width - 20
                    End If
                    ' Header centring is set only for this case; the shared styling after the
                    ' Select leaves header alignment alone, so it is kept.
                    DataGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter

                Case "DOCS_ALL_TOTALS"
                    ' Gives one row per voucher type name, totalling TotalAfterSpecialDiscount for
                    ' documents in the date range. Grouping by name merges types that share a
                    ' name.
                    DynamicData = MyDataSet("SELECT vouchertype.vouchertype_name as Transactions,format(sum(saletax_m.TotalAfterSpecialDiscount),2) as Amount " & " FROM" & " saletax_m INNER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id " & " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & " and saletax_m.VoucherType_Id in (" & Tile_Id & ") " & " and saletax_m.dated between '" & Dt_From & "' and '" & Dt_To & "' " & " group by vouchertype.vouchertype_name ", "saletax_m")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "saletax_m"
                    If DataGrid.Columns.Count > 0 Then
                        DataGrid.Columns("Amount").Width = 110
                        DataGrid.Columns("Transactions").Width = DataGrid.Width - DataGrid.Columns("Amount").Width - 20
                        DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                    End If

                Case "ACC_TRANS"
                    ' Shares the four-column table and ready flag with ACC4 but shows only the
                    ' debit and credit sums.
                    If Me.AccountBalances4Col_Ready = False Then Run_AccountBal4Col_All()
                    DynamicData = MyDataSet("select coa_name `Account`, format(sum(dr),2) `DR.`,format(sum(cr),2) `CR.` from tmp_acctrial4col inner join coa on tmp_acctrial4col.coa_id=coa.coa_id where tmp_acctrial4col.coa_id in (" & Tile_Id & ") and tmp_acctrial4col.user_id=" & CurrentUser_Id & " group by tmp_acctrial4col.coa_id order by coa_name", "tmp_acctrial4col")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "tmp_acctrial4col"
                    If DataGrid.Columns.Count > 0 Then
                        For f As Integer = 1 To 2
                            DataGrid.Columns(f).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            DataGrid.Columns(f).Width = 120
                        Next
                        DataGrid.Columns(0).Width = DataGrid.Width - DataGrid.Columns(1).Width - DataGrid.Columns(2).Width - 20
                    End If

                Case "PARTY_PAYMENTS_RECEIPTS"
                    ' Voucher lines are matched to parties through customer_coaid, and parties are
                    ' picked by their own VoucherType_Id. ABS of the summed amount drops the sign,
                    ' so a net -250 shows as 250.00.
                    DynamicData = MyDataSet("SELECT customers.customer_name 'Party Name', format(abs(sum(vouchers_d.amount)),2) 'Amount' FROM (vouchers_d INNER JOIN customers ON (vouchers_d.coa_id = customers.customer_coaid)) INNER JOIN vouchers_m ON (vouchers_m.voucher_id = vouchers_d.voucher_id) " & " where vouchers_m.companies_id=" & Company_Id & " and vouchers_m.fiscalyear_id=" & FiscalYear_id & " and customers.VoucherType_Id in (" & Tile_Id & ") " & " and vouchers_m.dated between '" & Dt_From & "' and '" & Dt_To & "' " & " group by vouchers_d.coa_id order by customer_name ", "vouchers_m")
                    DataGrid.DataSource = Nothing
                    DataGrid.DataMember = Nothing
                    DataGrid.DataSource = DynamicData
                    DataGrid.DataMember = "vouchers_m"
                    If DataGrid.Columns.Count > 0 Then
                        DataGrid.Columns("Amount").Width = 110
                        DataGrid.Columns("Party Name").Width = DataGrid.Width - DataGrid.Columns("Amount").Width - 20
                        DataGrid.Columns(DataGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                    End If

            End Select

            ' The shared styling runs for every task code, including one that no case matched, but
            ' only when Tile_Id is not empty.
            DataGrid.RowHeadersVisible = False
            DataGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' EditProgrammatically keeps users from editing cells while code can still change
            ' them.
            DataGrid.EditMode = DataGridViewEditMode.EditProgrammatically
            DataGrid.RowsDefaultCellStyle.SelectionBackColor = lbl_Left.BackColor
            DataGrid.CellBorderStyle = DataGridViewCellBorderStyle.Single
            DataGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke

            DataGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            ' Header BackColor and ForeColor only take effect once visual styles are turned off
            ' for headers.
            DataGrid.EnableHeadersVisualStyles = False
            DataGrid.ColumnHeadersDefaultCellStyle.BackColor = lbl_Left.BackColor
            DataGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        End If

        ' Also reached when Tile_Id is empty, so the tile still shows a blank grid under its
        ' title.
        DataGrid.Visible = True
        Return New_pnl
    End Function

    ''' <summary>
    ''' Adds an account tile with debit, credit, balance and name labels to MyParent; the values
    ''' arrive already formatted as text. Nothing is returned, named or removed beforehand, so
    ''' repeated calls add more tiles.
    ''' </summary>
    Private Sub Draw_Tile_DrCrBal(ByVal Dr_Value As String, ByVal Cr_Value As String, ByVal Bal_Value As String, ByVal Account_name As String, ByVal MyParent As FlowLayoutPanel, ByVal Sz As System.Drawing.Size, ByVal BGcolor As String, ByVal FGcolor As String)
        Dim pnl_Tile As Panel
        Dim Lbl_header As Label
        Dim Lbl_dr As Label
        Dim Lbl_cr As Label
        Dim Lbl_Balance As Label

        pnl_Tile = New Panel
        pnl_Tile.Parent = MyParent
        pnl_Tile.Size = Sz
        pnl_Tile.BackColor = Color.FromArgb(BGcolor)
        pnl_Tile.ForeColor = Color.FromArgb(FGcolor)
        pnl_Tile.Visible = True

        Lbl_dr = New Label
        Lbl_dr.Parent = pnl_Tile
        ' Each label copies anchor, height, position, font and alignment from a designer template
        ' label, but its width is forced to the full tile width.
        Lbl_dr.Anchor = Lbl_AccountDr_DrCrBalance.Anchor
        Lbl_dr.Height = Lbl_AccountDr_DrCrBalance.Height
        Lbl_dr.Width = Sz.Width
        Lbl_dr.Top = Lbl_AccountDr_DrCrBalance.Top
        Lbl_dr.Left = Lbl_AccountDr_DrCrBalance.Left
        Lbl_dr.Font = Lbl_AccountDr_DrCrBalance.Font
        Lbl_dr.TextAlign = Lbl_AccountDr_DrCrBalance.TextAlign
        Lbl_dr.Text = Dr_Value
        Lbl_dr.Visible = True

        Lbl_cr = New Label
        Lbl_cr.Parent = pnl_Tile
        Lbl_cr.Anchor = Lbl_AccountCr_DrCrBalance.Anchor
        Lbl_cr.Height = Lbl_AccountCr_DrCrBalance.Height
        Lbl_cr.Width = Sz.Width
        Lbl_cr.Top = Lbl_AccountCr_DrCrBalance.Top
        Lbl_cr.Left = Lbl_AccountCr_DrCrBalance.Left
        Lbl_cr.Font = Lbl_AccountCr_DrCrBalance.Font
        Lbl_cr.TextAlign = Lbl_AccountCr_DrCrBalance.TextAlign
        Lbl_cr.Text = Cr_Value
        Lbl_cr.Visible = True

        Lbl_Balance = New Label
        Lbl_Balance.Parent = pnl_Tile
        Lbl_Balance.Anchor = Lbl_AccountBal_DrCrBalance.Anchor
        Lbl_Balance.Height = Lbl_AccountBal_DrCrBalance.Height
        Lbl_Balance.Width = Sz.Width
        Lbl_Balance.Top = Lbl_AccountBal_DrCrBalance.Top
        Lbl_Balance.Left = Lbl_AccountBal_DrCrBalance.Left
        Lbl_Balance.Font = Lbl_AccountBal_DrCrBalance.Font
        Lbl_Balance.TextAlign = Lbl_AccountBal_DrCrBalance.TextAlign
        Lbl_Balance.Text = Bal_Value
        Lbl_Balance.Visible = True

        ' The name label is added last, so where it overlaps the value labels it lies beneath them
        ' in z-order.
        Lbl_header = New Label
        Lbl_header.Parent = pnl_Tile
        Lbl_header.Height = Lbl_AccountName_DrCrBalance.Height
        Lbl_header.Width = Sz.Width
        Lbl_header.Top = Lbl_AccountName_DrCrBalance.Top
        Lbl_header.Left = Lbl_AccountName_DrCrBalance.Left
        Lbl_header.Font = Lbl_AccountName_DrCrBalance.Font
        Lbl_header.TextAlign = Lbl_AccountName_DrCrBalance.TextAlign
        Lbl_header.Text = Account_name
        Lbl_header.Visible = True

    End Sub
    ''' <summary>
    ''' Adds a grid with thirteen fixed text columns to MyParent and fills one row per tenders
    ''' record.
    ''' </summary>
    Private Sub Draw_Tile_Job(ByVal MyParent As FlowLayoutPanel, ByVal Sz As System.Drawing.Size, ByVal BGcolor As String, ByVal FGcolor As String)
        Dim DataGridTiles As DataGridView
        Dim DynamicData As System.Data.DataSet

        DataGridTiles = New DataGridView
        DataGridTiles.Parent = MyParent

        ' Columns are created up front in this order, and values added to rows later fill cells by
        ' this position.
        CreateTextBoxCol(DataGridTiles, "File No.", True, 0)
        CreateTextBoxCol(DataGridTiles, "Tender No. & Details", True, 0)
        CreateTextBoxCol(DataGridTiles, "Quoted Amount", True, 0)
        CreateTextBoxCol(DataGridTiles, "Earnest Money", True, 0)
        CreateTextBoxCol(DataGridTiles, "Performance Bond", True, 0)
        CreateTextBoxCol(DataGridTiles, "Bank Guarantee", True, 0)
        CreateTextBoxCol(DataGridTiles, "Validity", True, 0)
        CreateTextBoxCol(DataGridTiles, "Received from Customer", True, 0)
        CreateTextBoxCol(DataGridTiles, "Receiveable", True, 0)
        CreateTextBoxCol(DataGridTiles, "Cost", True, 0)
        CreateTextBoxCol(DataGridTiles, "Paid", True, 0)
        CreateTextBoxCol(DataGridTiles, "Payable", True, 0)
        CreateTextBoxCol(DataGridTiles, "Profit/(Loss)", True, 0)
        DataGridTiles.Dock = DockStyle.Fill
        DataGridTiles.ForeColor = Color.Black
        DataGridTiles.Font = Me.Lbl_Company.Font
        DataGridTiles.AutoSize = True

        Set_GridColumnAutoSizeMode(DataGridTiles)

        DataGridTiles.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridTiles.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        DataGridTiles.RowHeadersVisible = False


        ' Every tenders row is loaded, with no filter.
        DynamicData = MyDataSet("SElect * from tenders", "tenders")
        For i As Integer = 0 To DynamicData.Tables(0).Rows.Count - 1
            With DynamicData.Tables(0).Rows(i)
                ' Rows.Add with one value fills only the first column, File No., with ref; the
                ' other twelve cells stay empty.
                DataGridTiles.Rows.Add(.Item("ref"))
            End With
        Next

        Set_GridRowAutoSizeMode(DataGridTiles, 50)


        DataGridTiles.Visible = True
    End Sub
End Class

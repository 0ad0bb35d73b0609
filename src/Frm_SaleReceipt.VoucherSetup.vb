' Shapes the sale-receipt form from voucher settings stored per company and fiscal year in MySQL.
' Setup_VoucherType first checks the user's Setup right and loads the vouchertype_Receipt row into
' form-level fields. Those fields then select the party settings row, the optional subscription
' transaction settings and the cheque-status list. Together these decide which labels, inputs,
' find controls, tab pages and table-layout rows appear, what captions they carry, and how the
' receipt, subscription and party-ledger grids are laid out. Every query runs on the shared
' connection conn, and both the company and fiscal-year combos must hold numeric selections first.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleReceipt
    Inherits Form

    ''' <summary>
    ''' Builds the whole voucher-dependent layout in one pass; callers decide when it repeats,
    ''' because SetupVoucherTypeDone equal to 1 makes it return at once.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Created stays False until the form's window handle exists, so a call made while the form
        ' is still being constructed does nothing.
        If Not Created Then
            Exit Sub
        End If

        '''''''''STARTING THE SETUP OF VOUCHERTYPE

        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            ' Both selected ids are pasted straight into the SQL text below, so a selection that
            ' is not numeric stops the setup before any query runs.
            Exit Sub
        End If
        ' Only the exact value 1 skips setup; any other value of the flag lets the routine run
        ' again.
        If SetupVoucherTypeDone = 1 Then
            Exit Sub
        End If

        ''''''''''''''''''''check for setup button''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim sql_str As String = "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))"
        Dim cmd1 As MySqlCommand = New MySqlCommand(sql_str, conn)
        cmd1.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' ExecuteScalar gives Nothing when no row matches, and Nothing converts to 0 in this
        ' Integer, while ifnull turns a NULL right_id into 0; either way the user falls into the
        ' no-right case below.
        Dim Access_Exist As Integer = cmd1.ExecuteScalar

        ' A user without the Setup right loses the Setup tab page from the main tab control;
        ' nothing in this routine adds it back.
        If Access_Exist = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)


        ' Reads the receipt voucher settings for the selected company, fiscal year and the voucher
        ' type held in Me.Tag.
        Dim cmd1vt As MySqlCommand = New MySqlCommand("select * from vouchertype_Receipt where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)

        Dim ds1vt As DataSet = New DataSet
        Dim da1vt As MySqlDataAdapter = New MySqlDataAdapter
        da1vt.SelectCommand = cmd1vt
        da1vt.Fill(ds1vt, "vouchertype_Receipt")

        Dim Rowid1vt As Integer
        ' Each row overwrites the same form fields, so when several rows match, the last one read
        ' decides; with no rows the fields keep whatever values they already held.
        For Rowid1vt = 0 To ds1vt.Tables(0).Rows.Count - 1
            Dim r1 As DataRow
            r1 = ds1vt.Tables(0).Rows(Rowid1vt)
            ' Column values are converted implicitly into the form fields, so every column read
            ' here needs a non-NULL value of a compatible type and a name that matches the table
            ' exactly.
            Party_VoucherTypeId = r1("Party_VoucherTypeId")
            ReceiptAgainst_VoucherTypeId = r1("ReceiptAgainst_VoucherTypeId")
            AmountPositve = r1("AmountPositve")
            TaxColumnVisible = r1("TaxColumnVisible")
            PrintType_Id = r1("PrintType_Id")
            AccLedgerEffect = r1("AccLedgerEffect")
            LetterHead_Id = r1("LetterHead_Id")
            LetterHeadEnabled = r1("LetterHeadEnabled")
            PartyHistory_Visible = r1("PartyHistory_Visible")
            PartyBalance_Visible = r1("PartyBalance_Visible")

            ' The Enabled flags are applied further down to the location, middleman and
            ' representative combos; a value of 0 disables the combo and any other value enables
            ' it.
            LocationEnabled = r1("LocationEnabled")
            Location_Id = r1("Location_Id")
            MiddlemanEnabled = r1("MiddlemanEnabled")
            Middleman_Id = r1("Middleman_Id")
            RepEnabled = r1("RepEnabled")
            Rep_Id = r1("Rep_Id")

            ' Each *_Visible value is later compared with 0: 0 hides its label and input and
            ' collapses its layout row, and any other value shows them again.
            LetterHead_Visible = r1("LetterHead_Visible")
            Ref_Visible = r1("Ref_Visible")
            Date_Visible = r1("Date_Visible")
            PartyCodeSearch_Visible = r1("PartyCodeSearch_Visible")
            PartySearch_Visible = r1("PartySearch_Visible")
            PartyDetail_Visible = r1("PartyDetail_Visible")
            PartyCellNo_Visible = r1("PartyCellNo_Visible")
            PartyType_Visible = r1("PartyType_Visible")
            Location_Visible = r1("Location_Visible")
            Middleman_Visible = r1("Middleman_Visible")
            Rep_Visible = r1("Rep_Visible")

            Amount_Visible = r1("Amount_Visible")
            Disc_Visible = r1("Disc_Visible")
            TaxDed_Visible = r1("TaxDed_Visible")
            ChqDated_Visible = r1("ChqDated_Visible")
            ChqDetail_Visible = r1("ChqDetail_Visible")
            Remarks_Visible = r1("Remarks_Visible")

            ChqClearanceStatus_Visible = r1("ChqClearanceStatus_Visible")


            ' Captions are copied onto their labels only after the party settings, subscription
            ' grid and cheque-status list have been handled.
            LetterHead_Caption = r1("LetterHead_Caption")
            Ref_Caption = r1("Ref_Caption")
            Date_Caption = r1("Date_Caption")
            PartyCodeSearch_Caption = r1("PartyCodeSearch_Caption")
            PartySearch_Caption = r1("PartySearch_Caption")
            PartyDetail_Caption = r1("PartyDetail_Caption")
            PartyCellNo_Caption = r1("PartyCellNo_Caption")
            PartyType_Caption = r1("PartyType_Caption")
            Location_Caption = r1("Location_Caption")
            Middleman_Caption = r1("Middleman_Caption")
            Rep_Caption = r1("Rep_Caption")

            Amount_Caption = r1("Amount_Caption")
            Disc_Caption = r1("Disc_Caption")
            TaxDed_Caption = r1("TaxDed_Caption")
            ChqDated_Caption = r1("ChqDated_Caption")
            ChqDetail_Caption = r1("ChqDetail_Caption")
            Remarks_Caption = r1("Remarks_Caption")


            DetailGrid_Visible = r1("DetailGrid_Visible")
            ChqStatusId_Default = r1("ChqStatusId_Default")
            ChqStatusCoaId_Default = r1("ChqStatusCoaId_Default")

            location_VoucherTypeId = r1("location_VoucherTypeId")
            middleman_VoucherTypeId = r1("middleman_VoucherTypeId")
            rep_VoucherTypeId = r1("rep_VoucherTypeId")

            CurrencyVoucherType_Id = r1("CurrencyVoucherType_Id")
            Currency_Visible = r1("Currency_Visible")
            ' ChequeStatus_VoucherTypeId chooses which customer_type rows label the
            ' clearing-status radio buttons further down.
            ChequeStatus_VoucherTypeId = r1("ChequeStatus_VoucherTypeId")
            FinancialEntries = r1("FinancialEntries")

            SchTransVoucherType_Id = r1("SchTransVoucherType_Id")
            SchTrans_Visible = r1("SchTrans_Visible")

            BarcodeScanTab_Visible = r1("BarcodeScanTab_Visible")

            Job_Visible = r1("Job_Visible")
            SubJob_VoucherTypeId = r1("SubJob_VoucherTypeId")

            Candidate_VoucherTypeId = r1("Candidate_VoucherTypeId")
            Candidate_Visible = r1("Candidate_Visible")

            newDate_Id = r1("newDate_Id")

            StartWith_RefDateParty = r1("StartWith_RefDateParty")

            ' tag_visible and tag_defaultId steer the tag picker once the party settings have
            ' loaded.
            tag_visible = r1("tag_visible")
            tag_defaultId = r1("tag_defaultId")

            Tag_VoucherTypeId = r1("Tag_VoucherTypeId")
        Next
        ' With no settings row for this company, year and voucher type, the main tab control and
        ' both tool strips are hidden; the routine still goes on and applies the remaining layout
        ' from whatever values the fields already held.
        If ds1vt.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True
        End If


        ' Party_VoucherTypeId is placed inside IN ( ), so the query matches whatever id list its
        ' text forms; as with the loop above, the last matching vouchertype_cust row supplies the
        ' zone, building and subscription settings.
        Dim cmd1vtcust As MySqlCommand = New MySqlCommand("select * from vouchertype_cust where vouchertype_id in (" & Party_VoucherTypeId & ") and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)

        Dim ds1vtcust As DataSet = New DataSet
        Dim da1vtcust As MySqlDataAdapter = New MySqlDataAdapter
        da1vtcust.SelectCommand = cmd1vtcust
        da1vtcust.Fill(ds1vtcust, "vouchertype_cust")

        Dim Rowid1vtcust As Integer
        For Rowid1vtcust = 0 To ds1vtcust.Tables(0).Rows.Count - 1
            Dim r1 As DataRow
            r1 = ds1vtcust.Tables(0).Rows(Rowid1vtcust)
            ZoneVoucherType_Id = r1("ZoneVoucherType_Id")
            Zone_Caption = r1("Zone_Caption")
            Multidimensional_Address = r1("Multidimensional_Address")
            BuildingVoucherType_Id = r1("BuildingVoucherType_Id")

            Subscription_visible = r1("Subscription_visible")
            Subscription_VoucherTypeId = r1("Subscription_VoucherTypeId")
        Next

        ' The change-tag toolbar action, the tag label and the picker appear only when the voucher
        ' setting and the per-user tag_Visible_User flag both equal 1.
        Tb_ActionChangeTag.Visible = IIf(tag_visible = 1 And tag_Visible_User = 1, True, False)

        If tag_visible = 1 And tag_Visible_User = 1 Then
            Lbl_Tag.Visible = True
            SlcMultiCombo_Tag.Visible = True
        Else
            Lbl_Tag.Visible = False
            SlcMultiCombo_Tag.Visible = False
        End If

        ' The picker's id is set in rising priority, voucher default first and a positive Tag_Id
        ' second; for example, tag_defaultId 3 and Tag_Id 7 leave MyId at 7, and Tag_Id 0 leaves
        ' it at 3.
        If tag_defaultId > 0 Then SlcMultiCombo_Tag.MyId = tag_defaultId

        If Tag_Id > 0 Then SlcMultiCombo_Tag.MyId = Tag_Id

        ' An empty MyId becomes 0 in the query; MyText is replaced only when a customer_type row
        ' comes back for that id.
        Dim ds2 As DataSet = MyDataSet("select * from customer_type where customertype_id=" & IIf(SlcMultiCombo_Tag.MyId = "", 0, SlcMultiCombo_Tag.MyId), "customer_type")

        If ds2.Tables(0).Rows.Count > 0 Then SlcMultiCombo_Tag.MyText = ds2.Tables(0).Rows(0)("customertype_name")

        ' Picker visibility is applied again after MyId and MyText are set, using the same two
        ' flags as above.
        If tag_visible = 1 And tag_Visible_User = 1 Then
            SlcMultiCombo_Tag.Visible = True
        Else
            SlcMultiCombo_Tag.Visible = False
        End If

        ''''''''''''removing and hiding tabpages for subscription and barcode scan
        If Subscription_visible = 0 Then TabMain_Subscription.Dispose()
        ' Setting these flags to 0 disposes the subscription and scan-entry tab pages rather than
        ' hiding them, which also takes them out of their parent tab control for the rest of the
        ' form's life.
        If BarcodeScanTab_Visible = 0 Then TabMain_EntryByScan.Dispose()

        ''''''''''''''''''''label captions
        Lbl_ZoneFind.Text = Zone_Caption


        ' A value of 1 shows the building filter and its checkbox on the find side; any other
        ' value hides both.
        If Multidimensional_Address = 1 Then
            SlcMultiCombo_BuildingFind.Visible = True
            Chk_BuildingFind.Visible = True
        Else
            SlcMultiCombo_BuildingFind.Visible = False
            Chk_BuildingFind.Visible = False
        End If

        ' Subscription transaction settings are read only when subscriptions are on;
        ' BarcodeActive, RateColumnVisible and TaxColumnVisible come from that row, so the
        ' TaxColumnVisible value loaded from the receipt settings is replaced here.
        If Subscription_visible = 1 Then
            Dim cmd1trans As MySqlCommand = New MySqlCommand("select * from vouchertype_trans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Subscription_VoucherTypeId, conn)

            Dim ds1 As DataSet = New DataSet
            Dim da1 As MySqlDataAdapter = New MySqlDataAdapter
            da1.SelectCommand = cmd1trans
            da1.Fill(ds1, "vouchertype_trans")
            Dim Rowid1 As Integer
            For Rowid1 = 0 To ds1.Tables(0).Rows.Count - 1
                Dim r1 As DataRow
                r1 = ds1.Tables(0).Rows(Rowid1)
                BarcodeActive = r1("BarcodeActive")


                RateColumnVisible = r1("RateColumnVisible")
                TaxColumnVisible = r1("TaxColumnVisible")
            Next
            ' When no subscription settings row exists, the routine shows an error and returns, so
            ' the cheque statuses, captions, field visibility, receipt grid and ledger grid after
            ' this point are not set up for that voucher.
            If ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Subcription Voucher parameters not properly setup.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            With Grd_Subscription
                ' Sixteen columns are set up by index. Column 0 is the transaction; 1 to 7 are
                ' item, barcode, name, detail, from, to and qty; 8 to 10 are rate and discounts;
                ' 11 and 12 are tax; 13 is the amount; 14 is Seq_Id; and 15 is Edit_Status. The
                ' last two are always hidden.
                .ColumnCount = 16
                .RowHeadersVisible = False


                .Columns(0).HeaderText = "Trans #"
                ' Column 0 is held at its minimum width.
                .Columns(0).Width = .Columns(0).MinimumWidth

                .Columns(1).HeaderText = "Item #"
                .Columns(2).HeaderText = "Barcode"
                If BarcodeActive = 0 Then .Columns(2).Visible = False

                .Columns(3).HeaderText = "Item / Product Name"
                .Columns(4).HeaderText = "Detail"
                .Columns(5).HeaderText = "From"
                .Columns(6).HeaderText = "To"

                .Columns(7).HeaderText = "Qty"

                ' A value of 1 labels the rate, discount and amount columns, and 0 labels and
                ' hides them; any other value leaves those four columns untouched.
                If RateColumnVisible = 1 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(13).HeaderText = "Amount"
                ElseIf RateColumnVisible = 0 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(8).Visible = False
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Visible = False
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Visible = False
                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Visible = False
                End If
                ' Only 1 shows the two tax columns; every other value labels and hides them.
                If TaxColumnVisible = 1 Then
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(12).HeaderText = "Tax Value"
                Else
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(11).Visible = False
                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Visible = False
                End If

                .Columns(14).HeaderText = "Seq_Id"
                .Columns(14).Visible = False
                .Columns(Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status"
                .Columns(Grd_Subscription.ColumnCount - 1).Visible = False
                .RowCount = 0
            End With
        End If

        Dim ColIndex As Integer
        ' Runs whether or not subscriptions are on; only columns that are visible at this point
        ' get all-cells auto-sizing and top-centre alignment, so hidden columns keep their default
        ' style.
        For ColIndex = 0 To Grd_Subscription.ColumnCount - 1
            If Grd_Subscription.Columns(ColIndex).Visible Then
                Grd_Subscription.Columns(ColIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_Subscription.Columns(ColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next
        Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Every column is made not sortable, so clicking a header never reorders the subscription
        ' rows.
        For Each SubCol As DataGridViewColumn In Grd_Subscription.Columns
            SubCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Loads the postable customer_type rows of the cheque-status voucher type for this company
        ' and year in id order; each radio button below takes its caption from a row and keeps
        ' that row's id in its Tag.
        Dim cmd2 As MySqlCommand = New MySqlCommand("select * from customer_type where ispostable=1 and vouchertype_id=" & ChequeStatus_VoucherTypeId & " and Company_Id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " order by customertype_id", conn)

        Dim ds As DataSet = New DataSet
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = cmd2
        da.Fill(ds, "customer_type")
        ' The four buttons read rows 0 to 3 in id order; a button with no row (fewer than four
        ' postable statuses) keeps its designer caption.
        If ds.Tables(0).Rows.Count > 0 Then
            Rb_ClearingStatus1.Text = ds.Tables(0).Rows(0)("customertype_name")
            Rb_ClearingStatus1.Tag = ds.Tables(0).Rows(0)("customertype_id")
        End If
        If ds.Tables(0).Rows.Count > 1 Then
            Rb_ClearingStatus2.Text = ds.Tables(0).Rows(1)("customertype_name")
            Rb_ClearingStatus2.Tag = ds.Tables(0).Rows(1)("customertype_id")
        End If
        If ds.Tables(0).Rows.Count > 2 Then
            Rb_ClearingStatus3.Text = ds.Tables(0).Rows(2)("customertype_name")
            Rb_ClearingStatus3.Tag = ds.Tables(0).Rows(2)("customertype_id")
        End If
        If ds.Tables(0).Rows.Count > 3 Then
            Rb_ClearingStatus4.Text = ds.Tables(0).Rows(3)("customertype_name")
            Rb_ClearingStatus4.Tag = ds.Tables(0).Rows(3)("customertype_id")
        End If


        ' Both find checkboxes are cleared each time setup runs, whatever state they had before.
        Chk_BuildingFind.Checked = False

        Chk_ZoneFind.Checked = False

        ' Captions from the settings row are written onto the entry-side labels.
        Lbl_LetterHead.Text = LetterHead_Caption
        Lbl_Ref.Text = Ref_Caption
        Lbl_DtSaleReceipt.Text = Date_Caption
        Lbl_CustId.Text = PartyCodeSearch_Caption
        Lbl_SlcMultiComboCustomer.Text = PartySearch_Caption
        Lbl_CustomerDetail.Text = PartyDetail_Caption
        Lbl_CustomerCellNo.Text = PartyCellNo_Caption
        Lbl_CustType.Text = PartyType_Caption
        Lbl_Location.Text = Location_Caption
        Lbl_Middleman.Text = Middleman_Caption
        Lbl_Representative.Text = Rep_Caption

        Lbl_ChqAmount.Text = Amount_Caption
        Lbl_DiscGiven.Text = Disc_Caption
        Lbl_TaxDeducted.Text = TaxDed_Caption
        Lbl_DtChqDated.Text = ChqDated_Caption
        Lbl_ChqDetail.Text = ChqDetail_Caption
        Lbl_Remarks.Text = Remarks_Caption

        If Currency_Visible = 0 Then
            Lbl_Currency.Visible = False
            Cmb_Currency.Visible = False
            ' A layout row collapses when its height is set to 0 and reopens at a fixed height.
            ' GetPositionFromControl returns -1 for a control outside the panel, so the Row > 0
            ' guard skips that case, but it also skips row 0, which keeps its height even when its
            ' controls are hidden.
            If Tlp2.GetPositionFromControl(Lbl_Currency).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Currency).Row).Height = 0
        Else
            Lbl_Currency.Visible = True
            Cmb_Currency.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Currency).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Currency).Row).Height = 26
        End If

        ' Only DetailGrid_Visible 0 hides the detail panel; any other value shows it.
        Panel_Detail.Visible = IIf(DetailGrid_Visible = 0, False, True)


        ' The letter-head enabled flag governs both the entry combo and its find-side combo
        ' together.
        If LetterHeadEnabled = 0 Then
            Cmb_LetterHead.Enabled = False
            Cmb_LetterHeadFind.Enabled = False
        Else
            Cmb_LetterHead.Enabled = True
            Cmb_LetterHeadFind.Enabled = True
        End If

        ' This and the next two blocks apply the Enabled flags loaded earlier; unlike the
        ' visibility blocks, they change no layout rows.
        If LocationEnabled = 0 Then
            Cmb_Location.Enabled = False
        Else
            Cmb_Location.Enabled = True
        End If

        If MiddlemanEnabled = 0 Then
            Cmb_Middleman.Enabled = False
        Else
            Cmb_Middleman.Enabled = True
        End If

        If RepEnabled = 0 Then
            Cmb_Representative.Enabled = False
        Else
            Cmb_Representative.Enabled = True
        End If

        ' Each visibility block toggles an entry label and input inside Tlp1 or Tlp2 and, where
        ' one exists, the matching find-side control; only the entry row is collapsed or reopened.
        If LetterHead_Visible = 0 Then
            Lbl_LetterHead.Visible = False
            Cmb_LetterHead.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 0
            Label13.Visible = False
            Cmb_LetterHeadFind.Visible = False
        Else
            Lbl_LetterHead.Visible = True
            Cmb_LetterHead.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 26
            Label13.Visible = True
            Cmb_LetterHeadFind.Visible = True
        End If
        If Ref_Visible = 0 Then
            Lbl_Ref.Visible = False
            Txt_Ref.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 0
        Else
            Lbl_Ref.Visible = True
            Txt_Ref.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 26
        End If
        ' Hiding the date also hides the Dt_From and Dt_To range and their labels on the find
        ' side.
        If Date_Visible = 0 Then
            Lbl_DtSaleReceipt.Visible = False
            Dt_SaleReceipt.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 0
            Label19.Visible = False
            Label20.Visible = False
            Dt_From.Visible = False
            Dt_To.Visible = False
        Else
            Lbl_DtSaleReceipt.Visible = True
            Dt_SaleReceipt.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 26
            Label19.Visible = True
            Label20.Visible = True
            Dt_From.Visible = True
            Dt_To.Visible = True
        End If
        ' Hiding party-code search also hides the find-side code box Txt_CustFindId.
        If PartyCodeSearch_Visible = 0 Then
            Lbl_CustId.Visible = False
            Txt_CustId.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustId).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustId).Row).Height = 0
            Txt_CustFindId.Visible = False
        Else
            Lbl_CustId.Visible = True
            Txt_CustId.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustId).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustId).Row).Height = 26
            Txt_CustFindId.Visible = True
        End If
        ' Hiding party search also hides the find-side party picker.
        If PartySearch_Visible = 0 Then
            Lbl_SlcMultiComboCustomer.Visible = False
            SlcMultiCombo_Customer.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row).Height = 0
            SlcMultiCombo_CustomerFind.Visible = False
        Else
            Lbl_SlcMultiComboCustomer.Visible = True
            SlcMultiCombo_Customer.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row).Height = 26
            SlcMultiCombo_CustomerFind.Visible = True
        End If
        If PartyDetail_Visible = 0 Then
            Lbl_CustomerDetail.Visible = False
            Txt_CustomerDetail.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row).Height = 0
        Else
            Lbl_CustomerDetail.Visible = True
            Txt_CustomerDetail.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row).Height = 26
        End If
        If PartyCellNo_Visible = 0 Then
            Lbl_CustomerCellNo.Visible = False
            Txt_CustomerCellNo.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row).Height = 0
        Else
            Lbl_CustomerCellNo.Visible = True
            Txt_CustomerCellNo.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row).Height = 26
        End If
        If PartyType_Visible = 0 Then
            Lbl_CustType.Visible = False
            Txt_CustType.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustType).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustType).Row).Height = 0
        Else
            Lbl_CustType.Visible = True
            Txt_CustType.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustType).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustType).Row).Height = 26
        End If
        If Location_Visible = 0 Then
            Lbl_Location.Visible = False
            Cmb_Location.Visible = False
            ' This guard uses >= 0, so a location label sitting in row 0 of Tlp2 still has that
            ' row collapsed or reopened, unlike the rows handled by the > 0 checks.
            If Tlp2.GetPositionFromControl(Lbl_Location).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Location).Row).Height = 0
        Else
            Lbl_Location.Visible = True
            Cmb_Location.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Location).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Location).Row).Height = 26
        End If
        If Middleman_Visible = 0 Then
            Lbl_Middleman.Visible = False
            Cmb_Middleman.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_Middleman).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Middleman).Row).Height = 0
        Else
            Lbl_Middleman.Visible = True
            Cmb_Middleman.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Middleman).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Middleman).Row).Height = 26
        End If
        If Rep_Visible = 0 Then
            Lbl_Representative.Visible = False
            Cmb_Representative.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_Representative).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Representative).Row).Height = 0
        Else
            Lbl_Representative.Visible = True
            Cmb_Representative.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Representative).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Representative).Row).Height = 26
        End If

        ' The schedule flag also controls Panel_Schedule, which holds no layout row of its own
        ' here.
        If SchTrans_Visible = 0 Then
            Lbl_Schedule.Visible = False
            SlcMultiCombo_Schedule.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_Schedule).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Schedule).Row).Height = 0
            Panel_Schedule.Visible = False
        Else
            Lbl_Schedule.Visible = True
            SlcMultiCombo_Schedule.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_Schedule).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Schedule).Row).Height = 26
            Panel_Schedule.Visible = True
        End If

        ''''''''''''' Job & Sub-Job
        If Job_Visible = 0 Then
            ' Job, sub-job and job details each have their own Tlp1 row; when shown, the details
            ' row reopens at 70, taller than the standard 26.
            SlcMultiCombo_Job.Visible = False
            If Tlp1.GetPositionFromControl(SlcMultiCombo_Job).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Job).Row).Height = 0
            SlcMultiCombo_SubJob.Visible = False
            If Tlp1.GetPositionFromControl(SlcMultiCombo_SubJob).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_SubJob).Row).Height = 0
            Txt_JobDetails.Visible = False
            If Tlp1.GetPositionFromControl(Txt_JobDetails).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Txt_JobDetails).Row).Height = 0
        Else
            SlcMultiCombo_Job.Visible = True
            If Tlp1.GetPositionFromControl(SlcMultiCombo_Job).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Job).Row).Height = 26
            SlcMultiCombo_SubJob.Visible = True
            If Tlp1.GetPositionFromControl(SlcMultiCombo_SubJob).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_SubJob).Row).Height = 26
            Txt_JobDetails.Visible = True
            If Tlp1.GetPositionFromControl(Txt_JobDetails).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Txt_JobDetails).Row).Height = 70
        End If

        '''''''''''''' Candidate

        If Candidate_Visible = 0 Then
            ' Showing candidates restores only the picker row to 26; the details row height is
            ' left as it is, so a 0 set on an earlier hidden pass stays in place.
            SlcMultiCombo_Candidates.Visible = False
            If Tlp1.GetPositionFromControl(SlcMultiCombo_Candidates).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Candidates).Row).Height = 0
            Txt_CandidateDetails.Visible = False
            If Tlp1.GetPositionFromControl(Txt_CandidateDetails).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Txt_CandidateDetails).Row).Height = 0
        Else
            SlcMultiCombo_Candidates.Visible = True
            If Tlp1.GetPositionFromControl(SlcMultiCombo_Candidates).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Candidates).Row).Height = 26
            Txt_CandidateDetails.Visible = True
        End If

        ' The amount, discount, tax-deducted and cheque-date rows below are in Tlp2 and reopen at
        ' the standard 26.
        If Amount_Visible = 0 Then
            Lbl_ChqAmount.Visible = False
            Txt_ChqAmount.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_ChqAmount).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_ChqAmount).Row).Height = 0
        Else
            Lbl_ChqAmount.Visible = True
            Txt_ChqAmount.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_ChqAmount).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_ChqAmount).Row).Height = 26
        End If
        If Disc_Visible = 0 Then
            Lbl_DiscGiven.Visible = False
            Txt_DiscGiven.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_DiscGiven).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DiscGiven).Row).Height = 0
        Else
            Lbl_DiscGiven.Visible = True
            Txt_DiscGiven.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_DiscGiven).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DiscGiven).Row).Height = 26
        End If
        If TaxDed_Visible = 0 Then
            Lbl_TaxDeducted.Visible = False
            Txt_TaxDeducted.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_TaxDeducted).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxDeducted).Row).Height = 0
        Else
            Lbl_TaxDeducted.Visible = True
            Txt_TaxDeducted.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_TaxDeducted).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxDeducted).Row).Height = 26
        End If
        ' Hiding the cheque date also hides the find-side cheque date range Dt_FromChq to Dt_ToChq
        ' and its two labels.
        If ChqDated_Visible = 0 Then
            Lbl_DtChqDated.Visible = False
            Dt_ChqDated.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_DtChqDated).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DtChqDated).Row).Height = 0
            Label11.Visible = False
            Label12.Visible = False
            Dt_FromChq.Visible = False
            Dt_ToChq.Visible = False
        Else
            Lbl_DtChqDated.Visible = True
            Dt_ChqDated.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_DtChqDated).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DtChqDated).Row).Height = 26
            Label11.Visible = True
            Label12.Visible = True
            Dt_FromChq.Visible = True
            Dt_ToChq.Visible = True
        End If

        ' The cheque-detail and remarks rows reopen at 46 instead of 26, giving those text boxes
        ' extra height.
        If ChqDetail_Visible = 0 Then
            Lbl_ChqDetail.Visible = False
            Txt_ChqDetail.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_ChqDetail).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
            Label3.Visible = False
            Txt_ChqDetailFind.Visible = False
        Else
            Lbl_ChqDetail.Visible = True
            Txt_ChqDetail.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_ChqDetail).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 46
            Label3.Visible = True
            Txt_ChqDetailFind.Visible = True
        End If

        If Remarks_Visible = 0 Then
            Lbl_Remarks.Visible = False
            Txt_Remarks.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_Remarks).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Remarks).Row).Height = 0
        Else
            Lbl_Remarks.Visible = True
            Txt_Remarks.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Remarks).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Remarks).Row).Height = 46
        End If

        ' The clearance-status flag controls a whole panel, the issue-date find range and the
        ' forward-to-account find controls, none of which collapses a layout row.
        If ChqClearanceStatus_Visible = 0 Then
            Panel_ChqClearanceStatus.Visible = False

            Label16.Visible = False
            Label18.Visible = False
            Dt_FromIssue.Visible = False
            Dt_ToIssue.Visible = False


            Label32.Visible = False
            Txt_ForwardToAnotherAccountFindId.Visible = False
            SlcMultiCombo_ForwardToAnotherAccountFind.Visible = False
        Else
            Panel_ChqClearanceStatus.Visible = True

            Label16.Visible = True
            Label18.Visible = True
            Dt_FromIssue.Visible = True
            Dt_ToIssue.Visible = True


            Label32.Visible = True
            Txt_ForwardToAnotherAccountFindId.Visible = True
            SlcMultiCombo_ForwardToAnotherAccountFind.Visible = True
        End If

        With Grd_SaleReceipt
            ' Nine receipt columns are created. Indexes 0 to 2 (transaction, against-bill id and
            ' voucher type id), 7 (Seq_Id) and 8 (Edit_Status) are hidden, leaving bill type, bill
            ' number, bill amount and amount visible. RowCount 0 clears any rows from an earlier
            ' setup.
            .ColumnCount = 9
            .RowHeadersVisible = False


            .Columns(0).HeaderText = "Trans #"
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "AgainstSaleTaxM_Id"
            .Columns(1).Visible = False
            .Columns(2).HeaderText = "vouchertype_Id"
            .Columns(2).Visible = False
            .Columns(3).HeaderText = "Bill Type"
            .Columns(4).HeaderText = "Bill No."
            .Columns(5).HeaderText = "Bill Amount"
            .Columns(6).HeaderText = "Amount"
            .Columns(7).HeaderText = "Seq_Id"
            .Columns(7).Visible = False
            .Columns(Grd_SaleReceipt.ColumnCount - 1).HeaderText = "Edit_Status"
            .Columns(Grd_SaleReceipt.ColumnCount - 1).Visible = False
            .RowCount = 0
        End With

        ' The label's final state comes from the third block below. History only shows "Party
        ' History", balance only shows "Party Balance", and neither hides the label and
        ' Cmd_ShowPartyLedger.
        If PartyHistory_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Grd_PartyLedger.Visible = True
            Lbl_PartyLedger.Text = "Party History"
        Else
            Lbl_PartyLedger.Visible = False
            Grd_PartyLedger.Visible = False
        End If

        ' Because this block runs second, history on with balance off first hides the label here,
        ' and the next block then shows it again.
        If PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Lbl_PartyBalance.Visible = True
            Lbl_PartyLedger.Text = "Party Balance"
        Else
            Lbl_PartyLedger.Visible = False
            Lbl_PartyBalance.Visible = False
        End If

        ' With both flags set, the label reads "History && Balance"; the doubled ampersand
        ' displays as one ampersand instead of marking a mnemonic key.
        If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Text = "History && Balance"
            Lbl_PartyLedger.Visible = True
        ElseIf PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
        Else
            Lbl_PartyLedger.Visible = False
            Cmd_ShowPartyLedger.Visible = False
        End If

        ' The ledger grid is cleared of rows first and then gets four fixed-width columns: date,
        ' type, voucher number and a right-aligned amount; users may resize the columns but not
        ' reorder them.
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

    End Sub
End Class

' Configures the cheque receipt/issue form from database setup rows for the selected company,
' fiscal year and the voucher type id held in the form's Tag. Setup_VoucherType first checks the
' user's Setup right. It then reads the cheque voucher-type row, the customer voucher-type row it
' points to, and, when subscriptions are on, a transaction voucher-type row, copying their columns
' into form-level fields. Those fields then set the visibility, captions, enabled state and
' TableLayoutPanel row heights of the entry and find controls. They also set the column layout of
' the subscription, cheque and party-ledger grids. The code relies on the shared open connection
' conn and on both combo boxes holding numeric selected values.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_ChequeReceiptIssue
    Inherits Form

    ''' <summary>
    ''' The queries run in a fixed order because each later one uses an id read by the earlier one:
    ''' Party_VoucherTypeId picks the customer row and Subscription_VoucherTypeId picks the
    ''' transaction row. Most settings are applied in both directions, so a later call with other
    ''' combo selections resets them. Removing the setup tab and disposing the subscription tab
    ''' cannot be reversed by a later call.
    ''' </summary>
    Private Sub Setup_VoucherType()

        ' Created is False until the form's handle exists, so calls made while the controls are
        ' still being set up, such as from combo change events, do nothing.
        If Not Me.Created Then Exit Sub
        ' Both combos must hold numeric ids because their values are pasted into the SQL text
        ' below. Or evaluates both sides, and either non-numeric value stops the setup.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' When the flag is 1 the whole setup is skipped; this method only reads the flag.
        If SetupVoucherTypeDone = 1 Then Exit Sub
        Dim userrights As Int32
        ' Looks up the current user's right on this voucher type for the access type named
        ' 'Setup'. ifnull turns a null right_id into 0.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no rights row matches, ExecuteScalar returns Nothing, which VB converts to 0 for an
        ' Int32. That case removes the setup tab, the same as an explicit 0.
        userrights = cmd.ExecuteScalar
        If userrights = 0 Then
            ' Removing the page takes it out of Tab_Main for the life of the form. A later call
            ' with a user who has the right does not add it back.
            Tab_Main.TabPages.Remove(Tab_Setup)
        End If
        '*************************************Vouchertype_CHQ Records Look UP***********************************************
        Dim cmdStr As String
        Dim sqlcmd_vouchertype_chq, sqlcmd_vouchertype_cust, sqlcmd_vouchertype_Trans As MySqlCommand
        ' Me.Tag supplies the voucher type id, so the form must be tagged before this runs.
        cmdStr = "select * from vouchertype_cheque where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")"
        sqlcmd_vouchertype_chq = New MySqlCommand(cmdStr, conn)

        Dim ds_vouchertype_chq As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlcmd_vouchertype_chq
        da.Fill(ds_vouchertype_chq, "vouchertype_cheque")
        Dim Row As DataRow

        ' Each row overwrites the same fields, so with more than one matching row the last row's
        ' values win. With no rows, the fields keep whatever values they held before.
        For i = 0 To ds_vouchertype_chq.Tables(0).Rows.Count - 1
            Row = ds_vouchertype_chq.Tables(0).Rows(i)
            With Row
                '*****************Party
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                AmountPositve = .Item("AmountPositve")
                ' TaxColumnVisible is set again from the transaction row when subscriptions are
                ' on, so in that case the subscription grid follows the transaction setting, not
                ' this one.
                TaxColumnVisible = .Item("TaxColumnVisible")
                PrintType_Id = .Item("PrintType_Id")
                AccLedgerEffect = .Item("AccLedgerEffect")

                LetterHead_Id = .Item("LetterHead_Id")
                LetterHeadEnabled = .Item("LetterHeadEnabled")
                PartyHistory_Visible = .Item("PartyHistory_Visible")
                PartyBalance_Visible = .Item("PartyBalance_Visible")
                MiddlemanEnabled = .Item("MiddlemanEnabled")
                Middleman_Id = .Item("Middleman_Id")
                RepEnabled = .Item("RepEnabled")
                Rep_Id = .Item("Rep_Id")

                LetterHead_Visible = .Item("LetterHead_Visible")
                Ref_Visible = .Item("Ref_Visible")
                Date_Visible = .Item("Date_Visible")
                PartyCodeSearch_Visible = .Item("PartyCodeSearch_Visible")
                PartySearch_Visible = .Item("PartySearch_Visible")
                PartyDetail_Visible = .Item("PartyDetail_Visible")
                PartyCellNo_Visible = .Item("PartyCellNo_Visible")
                PartyType_Visible = .Item("PartyType_Visible")
                Middleman_Visible = .Item("Middleman_Visible")
                Rep_Visible = .Item("Rep_Visible")

                Amount_Visible = .Item("Amount_Visible")
                Disc_Visible = .Item("Disc_Visible")
                TaxDed_Visible = .Item("TaxDed_Visible")

                ChqDated_Visible = .Item("ChqDated_Visible")
                ChqDetail_Visible = .Item("ChqDetail_Visible")
                Remarks_Visible = .Item("Remarks_Visible")
                ChqClearanceStatus_Visible = .Item("ChqClearanceStatus_Visible")
                '*****************Captions
                LetterHead_Caption = .Item("LetterHead_Caption")
                Ref_Caption = .Item("Ref_Caption")
                Date_Caption = .Item("Date_Caption")
                PartyCodeSearch_Caption = .Item("PartyCodeSearch_Caption")
                PartySearch_Caption = .Item("PartySearch_Caption")
                PartyDetail_Caption = .Item("PartyDetail_Caption")
                PartyCellNo_Caption = .Item("PartyCellNo_Caption")
                PartyType_Caption = .Item("PartyType_Caption")
                Middleman_Caption = .Item("Middleman_Caption")
                Rep_Caption = .Item("Rep_Caption")

                Amount_Caption = .Item("Amount_Caption")
                Disc_Caption = .Item("Disc_Caption")
                TaxDed_Caption = .Item("TaxDed_Caption")

                ChqDated_Caption = .Item("ChqDated_Caption")
                ChqDetail_Caption = .Item("ChqDetail_Caption")

                Remarks_Caption = .Item("Remarks_Caption")

                ChqStatusId_Default = .Item("ChqStatusId_Default")
                ChqStatusCoaId_Default = .Item("ChqStatusCoaId_Default")

                middleman_VoucherTypeId = .Item("middleman_VoucherTypeId")
                rep_VoucherTypeId = .Item("rep_VoucherTypeId")

                '*****************Bank

                CurrencyVoucherType_Id = .Item("CurrencyVoucherType_Id")
                Currency_Visible = .Item("Currency_Visible")
                ChequeStatus_VoucherTypeId = .Item("ChequeStatus_VoucherTypeId")
                PaidFromBank_Visible = .Item("PaidFromBank_Visible")
                Book_VoucherTypeId = .Item("Book_VoucherTypeId")
                BookType_Id = .Item("BookType_Id")

            End With
        Next
        ' With no cheque setup row, the tabs and both toolbars are hidden. The method still
        ' continues, using the earlier field values for the rest of the layout.
        If ds_vouchertype_chq.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True
        End If
        '*************************************Vouchertype_cust Records Look UP***********************************************

        cmdStr = "select * from vouchertype_cust where vouchertype_id=" & Common.MyConvertToDecimal(Party_VoucherTypeId) & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue
        sqlcmd_vouchertype_cust = New MySqlCommand(cmdStr, conn)


        Dim ds_vouchertype_cust As New DataSet
        Dim da_cust As New MySqlDataAdapter
        da_cust.SelectCommand = sqlcmd_vouchertype_cust
        da_cust.Fill(ds_vouchertype_cust, "vouchertype_cust")
        Dim row_Cust As DataRow

        ' As with the cheque row, the last matching row wins and no match leaves the earlier
        ' values in place.
        For i = 0 To ds_vouchertype_cust.Tables(0).Rows.Count - 1
            row_Cust = ds_vouchertype_cust.Tables(0).Rows(i)
            With row_Cust
                '*****************Customer

                ZoneVoucherType_Id = .Item("ZoneVoucherType_Id")
                Zone_Caption = .Item("Zone_Caption")
                Multidimensional_Address = .Item("Multidimensional_Address")

                BuildingVoucherType_Id = .Item("BuildingVoucherType_Id")

                Subscription_visible = .Item("Subscription_visible")
                Subscription_VoucherTypeId = .Item("Subscription_VoucherTypeId")


            End With
        Next


        ' These switches affect only the find filters. ChqDated controls the cheque date range,
        ' ChqDetail the detail search, and ChqClearanceStatus the issue date range and the
        ' forward-to-account selector.
        If ChqDated_Visible = 0 Then
            Label11.Visible = False : Label12.Visible = False : Dt_FromChq.Visible = False : Dt_ToChq.Visible = False
        Else
            Label11.Visible = True : Label12.Visible = True : Dt_FromChq.Visible = True : Dt_ToChq.Visible = True
        End If
        If ChqDetail_Visible = 0 Then
            Label3.Visible = False : Txt_ChqDetailFind.Visible = False
        Else
            Label3.Visible = True : Txt_ChqDetailFind.Visible = True
        End If
        If ChqClearanceStatus_Visible = 0 Then
            Label16.Visible = False : Label18.Visible = False : Dt_FromIssue.Visible = False : Dt_ToIssue.Visible = False
            Label32.Visible = False : Txt_ForwardToAnotherAccountFindId.Visible = False : SlcMultiCombo_ForwardToAnotherAccountFind.Visible = False
        Else
            Label16.Visible = True : Label18.Visible = True : Dt_FromIssue.Visible = True : Dt_ToIssue.Visible = True
            Label32.Visible = True : Txt_ForwardToAnotherAccountFindId.Visible = True : SlcMultiCombo_ForwardToAnotherAccountFind.Visible = True
        End If

        If Subscription_visible = 0 Then
            ' Disposing the tab page removes it and its child controls from the form. A later call
            ' with subscriptions enabled does not recreate it.
            TabMain_Subscription.Dispose()
        End If

        Lbl_ZoneFind.Text = Zone_Caption

        ' Only a value of exactly 1 shows the building filter; 0 or any other value hides it.
        If Multidimensional_Address = 1 Then
            SlcMultiCombo_BuildingFind.Visible = True
            Chk_BuildingFind.Visible = True
        Else
            SlcMultiCombo_BuildingFind.Visible = False
            Chk_BuildingFind.Visible = False
        End If

        '*****************************************************************Subscription*****************************************
        If Subscription_visible = 1 Then
            cmdStr = "select * from vouchertype_trans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Subscription_VoucherTypeId
            sqlcmd_vouchertype_Trans = New MySqlCommand(cmdStr, conn)

            Dim da_Trans As New MySqlDataAdapter
            Dim ds_vouchertype_Trans As New DataSet
            Dim row_trans As DataRow
            da_Trans.SelectCommand = sqlcmd_vouchertype_Trans
            da_Trans.Fill(ds_vouchertype_Trans, "vouchertype_trans")
            For i = 0 To ds_vouchertype_Trans.Tables(0).Rows.Count - 1
                row_trans = ds_vouchertype_Trans.Tables(0).Rows(i)
                With row_trans
                    '**********************************************************************Header**********************************************************************
                    BarcodeActive = .Item("BarcodeActive")
                    RateColumnVisible = .Item("RateColumnVisible")
                    TaxColumnVisible = .Item("TaxColumnVisible")
                End With

            Next

            ' A missing transaction row stops the method here. The captions, party-field
            ' visibility, cheque grid and party ledger setup below then never run for this call.
            If ds_vouchertype_Trans.Tables(0).Rows.Count = 0 Then
                MsgBox("Subcription Voucher parameters not properly setup.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The grid gets 16 columns. Index 15, which is ColumnCount - 1, holds the hidden edit
            ' status and index 14 the hidden sequence id. Columns 8, 9, 10 and 13 form the rate
            ' group and 11 and 12 the tax group.
            With Grd_Subscription
                .ColumnCount = 16
                .RowHeadersVisible = False
                .Columns(0).HeaderText = "Trans #" : .Columns(0).Width = .Columns(0).MinimumWidth
                .Columns(1).HeaderText = "Item #"

                .Columns(2).HeaderText = "Barcode"
                If BarcodeActive = 0 Then .Columns(2).Visible = False

                .Columns(3).HeaderText = "Item / Product Name"
                .Columns(4).HeaderText = "Detail"
                .Columns(5).HeaderText = "From"
                .Columns(6).HeaderText = "To"
                .Columns(7).HeaderText = "Qty"
                ' Only 1 and 0 are handled. Any other value leaves columns 8, 9, 10 and 13 visible
                ' with the default headers the grid gives new columns.
                If RateColumnVisible = 1 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(13).HeaderText = "Amount"
                ElseIf RateColumnVisible = 0 Then
                    .Columns(8).HeaderText = "Rate" : .Columns(8).Visible = False
                    .Columns(9).HeaderText = "Disc.%" : .Columns(9).Visible = False
                    .Columns(10).HeaderText = "Disc. Value" : .Columns(10).Visible = False
                    .Columns(13).HeaderText = "Amount" : .Columns(13).Visible = False
                End If
                If TaxColumnVisible = 1 Then
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(12).HeaderText = "Tax Value"
                Else
                    .Columns(11).HeaderText = "Tax %" : .Columns(11).Visible = False
                    .Columns(12).HeaderText = "Tax Value" : .Columns(12).Visible = False
                End If

                .Columns(14).HeaderText = "Seq_Id" : .Columns(14).Visible = False
                .Columns(Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status" : .Columns(Grd_Subscription.ColumnCount - 1).Visible = False
                ' Setting RowCount to 0 clears any rows from an earlier call, so the grid starts
                ' empty after the columns are rebuilt.
                .RowCount = 0
            End With
        End If
        ' Only visible columns get auto-size and centring, so hidden id and status columns keep
        ' their defaults.
        For i = 0 To Grd_Subscription.ColumnCount - 1
            If Grd_Subscription.Columns(i).Visible = True Then
                Grd_Subscription.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_Subscription.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next
        Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' All columns are made not sortable, so clicking a header never reorders the rows.
        For Each dgvc As DataGridViewColumn In Grd_Subscription.Columns
            dgvc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The zone and building filters start unchecked after each setup, so earlier filter
        ' choices are not carried over.
        Chk_BuildingFind.Checked = False
        Chk_ZoneFind.Checked = False

        ' Captions come from the cheque setup row, so these labels can be renamed per voucher type
        ' without changing the form.
        Lbl_LetterHead.Text = LetterHead_Caption
        Lbl_Ref.Text = Ref_Caption
        Lbl_DtSaleReceipt.Text = Date_Caption
        Lbl_CustId.Text = PartyCodeSearch_Caption
        Lbl_SlcMultiComboCustomer.Text = PartySearch_Caption
        Lbl_CustomerDetail.Text = PartyDetail_Caption
        Lbl_CustomerCellNo.Text = PartyCellNo_Caption
        Lbl_CustType.Text = PartyType_Caption
        Lbl_Middleman.Text = Middleman_Caption
        Lbl_Representative.Text = Rep_Caption
        ' IIf returns an Object holding the Boolean, and VB converts it for Visible. Only 1 shows
        ' the currency label and combo.
        Lbl_Currency.Visible = IIf(Currency_Visible = 1, True, False)
        Cmb_Currency.Visible = IIf(Currency_Visible = 1, True, False)


        If LetterHeadEnabled = 0 Then
            Cmb_LetterHead.Enabled = False
            Cmb_LetterHeadFind.Enabled = False
        Else
            Cmb_LetterHead.Enabled = True
            Cmb_LetterHeadFind.Enabled = True
        End If
        If MiddlemanEnabled = 0 Then Cmb_Middleman.Enabled = False Else Cmb_Middleman.Enabled = True
        If RepEnabled = 0 Then Cmb_Representative.Enabled = False Else Cmb_Representative.Enabled = True
        ' Each field from here down follows the same pattern. It sets the label and input
        ' visibility, then sets the TableLayoutPanel row that holds the label to a height of 0 to
        ' collapse it or 26 to restore it. For example, if Lbl_LetterHead sits in row 3 of Tlp1,
        ' hiding sets RowStyles(3).Height to 0 and showing sets it back to 26.
        If LetterHead_Visible = 0 Then
            Lbl_LetterHead.Visible = False
            Cmb_LetterHead.Visible = False
            ' Row 0 is never collapsed, because of the Row > 0 test, so a control in the first row
            ' keeps its height even when hidden.
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 0.0!

            Label13.Visible = False
            Cmb_LetterHeadFind.Visible = False
        Else
            Lbl_LetterHead.Visible = True
            Cmb_LetterHead.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 26.0!

            Label13.Visible = True
            Cmb_LetterHeadFind.Visible = True
        End If

        If Ref_Visible = 0 Then
            Lbl_Ref.Visible = False : Txt_Ref.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 0.0!

        Else
            Lbl_Ref.Visible = True : Txt_Ref.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 26.0!

        End If
        If Date_Visible = 0 Then
            Lbl_DtSaleReceipt.Visible = False : Dt_SaleReceipt.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 0.0!

            ' Hiding the entry date also hides the From and To date range in the find panel.
            Label19.Visible = False : Label20.Visible = False : Dt_From.Visible = False : Dt_To.Visible = False
        Else
            Lbl_DtSaleReceipt.Visible = True : Dt_SaleReceipt.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 26.0!

            Label19.Visible = True : Label20.Visible = True : Dt_From.Visible = True : Dt_To.Visible = True
        End If
        If PartyCodeSearch_Visible = 0 Then
            Lbl_CustId.Visible = False : Txt_CustId.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustId).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustId).Row).Height = 0.0!

            ' Party code and party search visibility also apply to the matching find controls,
            ' Txt_CustFindId and SlcMultiCombo_CustomerFind.
            Txt_CustFindId.Visible = False
        Else
            Lbl_CustId.Visible = True : Txt_CustId.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustId).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustId).Row).Height = 26.0!

            Txt_CustFindId.Visible = True
        End If
        If PartySearch_Visible = 0 Then
            Lbl_SlcMultiComboCustomer.Visible = False : SlcMultiCombo_Customer.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row).Height = 0.0!

            SlcMultiCombo_CustomerFind.Visible = False
        Else
            Lbl_SlcMultiComboCustomer.Visible = True : SlcMultiCombo_Customer.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_SlcMultiComboCustomer).Row).Height = 26.0!

            SlcMultiCombo_CustomerFind.Visible = True
        End If

        If PartyDetail_Visible = 0 Then
            Lbl_CustomerDetail.Visible = False : Txt_CustomerDetail.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row).Height = 0.0!

        Else
            Lbl_CustomerDetail.Visible = True : Txt_CustomerDetail.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerDetail).Row).Height = 26.0!

        End If
        If PartyCellNo_Visible = 0 Then
            Lbl_CustomerCellNo.Visible = False : Txt_CustomerCellNo.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row).Height = 0.0!

        Else
            Lbl_CustomerCellNo.Visible = True : Txt_CustomerCellNo.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustomerCellNo).Row).Height = 26.0!

        End If
        If PartyType_Visible = 0 Then
            Lbl_CustType.Visible = False : Txt_CustType.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_CustType).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustType).Row).Height = 0.0!

        Else
            Lbl_CustType.Visible = True : Txt_CustType.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_CustType).Row > 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_CustType).Row).Height = 26.0!

        End If
        ' Middleman and representative live in Tlp2, so their rows collapse in that panel instead
        ' of Tlp1.
        If Middleman_Visible = 0 Then
            Lbl_Middleman.Visible = False
            Cmb_Middleman.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_Middleman).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Middleman).Row).Height = 0.0!

        Else
            Lbl_Middleman.Visible = True
            Cmb_Middleman.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Middleman).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Middleman).Row).Height = 26.0!

        End If
        If Rep_Visible = 0 Then
            Lbl_Representative.Visible = False
            Cmb_Representative.Visible = False
            If Tlp2.GetPositionFromControl(Lbl_Representative).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Representative).Row).Height = 0.0!

        Else
            Lbl_Representative.Visible = True
            Cmb_Representative.Visible = True
            If Tlp2.GetPositionFromControl(Lbl_Representative).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Representative).Row).Height = 26.0!

        End If

        ' Visible column widths are percentages of the grid's current width. For a grid 800 pixels
        ' wide, a 10% column is 80 and a 15% column is 120. An 805-pixel grid gives 15% = 120.75,
        ' which VB rounds to 121 when assigning the Integer width. With the Bank column shown, the
        ' visible widths add up to 120% of the grid width.
        With Grd_SaleReceipt
            .ColumnCount = 16
            .RowHeadersVisible = False

            ' Columns 0, 5, 8, 10, 14 and 15 are hidden. They hold ids and status values that go
            ' with the visible amount, bank, clearing and remarks columns.
            .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
            .Columns(1).HeaderText = "Chq.Amount" : .Columns(1).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(2).HeaderText = "Discount" : .Columns(2).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(3).HeaderText = "Deduction" : .Columns(3).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(4).HeaderText = "Chq.Date" : .Columns(4).Width = Grd_SaleReceipt.Width * 15 / 100
            .Columns(5).HeaderText = "BankCoa_id" : .Columns(5).Visible = False
            .Columns(6).HeaderText = "Bank" : .Columns(6).Width = Grd_SaleReceipt.Width * 15 / 100
            ' The Bank column is shown only when PaidFromBank_Visible is 1, and its 15% width
            ' still counts in the total above.
            .Columns(6).Visible = IIf(PaidFromBank_Visible = 1, True, False)
            .Columns(7).HeaderText = "Chq.Detail" : .Columns(7).Width = Grd_SaleReceipt.Width * 15 / 100
            .Columns(8).HeaderText = "ClearingStatus_Id" : .Columns(8).Visible = False
            .Columns(9).HeaderText = "Clearing Status" : .Columns(9).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(10).HeaderText = "Clearing_CoaId" : .Columns(10).Visible = False
            .Columns(11).HeaderText = "Clearing A/c. Name" : .Columns(11).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(12).HeaderText = "Clearing Date" : .Columns(12).Width = Grd_SaleReceipt.Width * 10 / 100
            .Columns(13).HeaderText = "Remarks" : .Columns(13).Width = Grd_SaleReceipt.Width * 15 / 100
            .Columns(14).HeaderText = "Seq" : .Columns(14).Visible = False
            .Columns(Grd_SaleReceipt.ColumnCount - 1).HeaderText = "Edit_Status" : .Columns(Grd_SaleReceipt.ColumnCount - 1).Visible = False
            .RowCount = 0
        End With

        ' PaidFromBank_Visible picks between two action sets. When it is 1, the Cleared action is
        ' shown and the issue-to-another-account and bank deposit/encash actions are hidden.
        ' Otherwise the reverse applies. The revert and void actions show in both cases.
        If PaidFromBank_Visible = 1 Then
            Lbl_PaidFromBanksFind.Visible = True : Cmb_PaidFromBanksFind.Visible = True
            Tb_ActionRevertToNotCleared.Visible = True : TbActionVoidCancelled.Visible = True : TbActionCleared.Visible = True
            Tb_ActionIssueToAnotherAccount.Visible = False : Tb_ActionBankDepositEncash.Visible = False
        Else
            Lbl_PaidFromBanksFind.Visible = False : Cmb_PaidFromBanksFind.Visible = False
            Tb_ActionRevertToNotCleared.Visible = True : TbActionVoidCancelled.Visible = True : Tb_ActionIssueToAnotherAccount.Visible = True
            Tb_ActionBankDepositEncash.Visible = True : TbActionCleared.Visible = False

        End If

        ' The three blocks run in order and later ones override earlier ones. History only gives
        ' "Party History", visible; balance only gives "Party Balance", visible; both give
        ' "History && Balance"; neither hides the label and the show button. Grd_PartyLedger is
        ' set only by the first block, and Lbl_PartyBalance only by the second.
        If PartyHistory_Visible = 1 Then
            Lbl_PartyLedger.Visible = True : Grd_PartyLedger.Visible = True
            Lbl_PartyLedger.Text = "Party History"
        Else
            Lbl_PartyLedger.Visible = False : Grd_PartyLedger.Visible = False
        End If
        If PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True : Lbl_PartyBalance.Visible = True
            Lbl_PartyLedger.Text = "Party Balance"
        Else
            Lbl_PartyLedger.Visible = False : Lbl_PartyBalance.Visible = False
        End If
        If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
            ' The doubled ampersand displays as a single & because a label treats a lone & as a
            ' mnemonic marker.
            Lbl_PartyLedger.Text = "History && Balance"
            Lbl_PartyLedger.Visible = True
        ElseIf PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
        Else
            ' Cmd_ShowPartyLedger is only ever hidden here; its visibility is not restored in this
            ' method when either option is 1.
            Lbl_PartyLedger.Visible = False : Cmd_ShowPartyLedger.Visible = False
        End If

        ' RowCount is cleared before the four fixed-width columns are set, so rows from an earlier
        ' party stay out of the rebuilt ledger. The Amount column is right-aligned so figures line
        ' up by their digits.
        With Grd_PartyLedger
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowCount = 0
            .ColumnCount = 4
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Date" : .Columns(0).Width = 70
            .Columns(1).HeaderText = "Type" : .Columns(1).Width = 100
            .Columns(2).HeaderText = "V.No." : .Columns(2).Width = 70
            .Columns(3).HeaderText = "Amount" : .Columns(3).Width = 110
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

End Class

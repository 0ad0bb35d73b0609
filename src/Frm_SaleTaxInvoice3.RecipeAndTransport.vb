' Creates a linked bill-of-materials voucher for the sale tax invoice on screen, and spreads
' transport charges across invoice lines. Save_BoM2 reads the voucher settings for the BoM2
' voucher type and inserts a new saletax_m header from the form's fields. It then points the
' current invoice's header at that new header and expands each grid row into one saletax_d line
' per recipe component valid on the invoice date, with financial and stock postings following when
' those features are on. Update_TransportationRationalized_Edited divides the header's
' Transportation_Charges among detail lines by value or by weight, or zeroes the shares when the
' form shows no transport charge. Both write through the shared connection conn, and both expect
' the invoice in Txt_Id to already exist in saletax_m.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the BoM2 voucher for the current invoice: one header insert, one update linking the
    ''' invoice to it, then one detail insert per recipe component per grid row, followed by
    ''' optional postings.
    ''' </summary>
    Private Sub Save_BoM2()
        Dim MyDs2, MyDs3 As DataSet

        ' Loads the voucher settings for this fiscal year, company and BoM2 voucher type; when no
        ' row matches, no header or detail lines are inserted.
        MyDs2 = MyDataSet("select * from vouchertype_trans where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & BoM2_Vouchertype_Id, "vouchertype_trans")

        If MyDs2.Tables(0).Rows.Count > 0 Then
            With MyDs2.Tables(0).Rows(0)
                ' Only QtyPositve and StkLedgerEffect from this settings row are used below: both
                ' are copied into the header, and QtyPositve also decides the sign of every detail
                ' quantity.
                Dim Party_VoucherTypeId As Integer = .Item("Party_VoucherTypeId")
                Dim Item_VoucherTypeId As String = .Item("Item_VoucherTypeId")
                Dim QtyPositve As Integer = .Item("QtyPositve")
                Dim LocationFromDefault_Id As Long = .Item("LocationFromDefault_Id")
                Dim LocationToDefault_Id As Long = .Item("LocationToDefault_Id")
                Dim Against_VoucherTypeId As Long = .Item("Against_VoucherTypeId")
                Dim StkLedgerEffect As Integer = .Item("StkLedgerEffect")

                ' Row 0 holds column names and row 1 the matching values; each field adds one
                ' column through ReDim Preserve, which may only resize the last dimension.
                Dim FVarArray(,) As String = {}
                Dim Var_Count As Integer = 0

                ' The new header id is kept in BoM2_SaleTaxM_Id so the link update, every detail
                ' line and the posting calls all refer to the same header.
                BoM2_SaleTaxM_Id = NextAvailableID("saletax_m", "saletaxm_id", "")
                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "saletaxm_id"
                FVarArray(1, Var_Count) = BoM2_SaleTaxM_Id
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "vouchertype_id"
                FVarArray(1, Var_Count) = BoM2_Vouchertype_Id
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "letterhead_id"
                FVarArray(1, Var_Count) = Cmb_LetterHead.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "display_id"
                ' The display number is sequenced separately for each combination of letterhead,
                ' fiscal year, company and voucher type.
                FVarArray(1, Var_Count) = NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & BoM2_Vouchertype_Id & ")")
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "dated"
                FVarArray(1, Var_Count) = MySqlDateTime(Dt_SaleTax.Value)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "Customer_id"
                FVarArray(1, Var_Count) = SlcMultiCombo_Customer.MyId
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "companies_id"
                FVarArray(1, Var_Count) = Cmb_Company.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "fiscalyear_id"
                FVarArray(1, Var_Count) = Cmb_FiscalYear.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "PaymentTerm_Id"
                FVarArray(1, Var_Count) = Cmb_PaymentTerms.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "freightpaidby_Id"
                FVarArray(1, Var_Count) = Cmb_FreightAccount.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "middleman_id"
                FVarArray(1, Var_Count) = Cmb_Middleman.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "rep_id"
                FVarArray(1, Var_Count) = Cmb_Representative.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "currency_Id"
                FVarArray(1, Var_Count) = Cmb_Currency.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "ExchangeRate"
                FVarArray(1, Var_Count) = MyConvertToDecimal(Txt_ExchangeRate.Text)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "ExchangeRate_CurrId"
                FVarArray(1, Var_Count) = Cmb_CurrExchangeRate.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "ref_date"
                FVarArray(1, Var_Count) = MySqlDateTime(Dt_RefDate.Value)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "Against_VoucherTypeId"
                ' The form's Tag and Txt_Id together record which voucher type and header this BoM
                ' voucher was raised against.
                FVarArray(1, Var_Count) = Me.Tag
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "Against_mId"
                FVarArray(1, Var_Count) = MyConvertToDecimal(Txt_Id.Text)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "Owner_Id"
                FVarArray(1, Var_Count) = CurrentUser_Id
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "chq_dated"
                FVarArray(1, Var_Count) = MySqlDateTime(Dt_ChqDated.Value)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "CardType_Id"
                ' Stores the list position of the selected card type, not a SelectedValue.
                FVarArray(1, Var_Count) = Cmb_CreditCardType.SelectedIndex
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "CashCarryDiscount_Id"
                FVarArray(1, Var_Count) = MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "CashCarryDiscount2_Id"
                FVarArray(1, Var_Count) = MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue)
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "driver_id"
                FVarArray(1, Var_Count) = Cmb_Driver.SelectedValue
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "QtyPositve"
                FVarArray(1, Var_Count) = QtyPositve
                Var_Count += 1

                ReDim Preserve FVarArray(1, Var_Count)
                FVarArray(0, Var_Count) = "StkLedgerEffect"
                FVarArray(1, Var_Count) = StkLedgerEffect
                Var_Count += 1

                ' Builds one placeholder per field, e.g. three fields give "(@p0,@p1,@p2)"; the
                ' column list below is built in the same order, so @pN always binds to
                ' FVarArray(0, N).
                Dim IVal As String = "("
                For n As Integer = 0 To Var_Count - 1
                    IVal = IVal & IIf(IVal = "(", "", ",") & "@p" & n
                Next
                IVal = IVal & ")"
                If Len(IVal) > 0 Then
                    Dim Str As String = ""
                    Dim cmd As MySqlCommand
                    For n As Integer = 0 To Var_Count - 1
                        Str = Str & IIf(Str = "", "", ",") & FVarArray(0, n)
                    Next
                    cmd = New MySqlCommand("insert into saletax_m (" & Str & ") values " & IVal, conn)
                    For n As Integer = 0 To Var_Count - 1
                        cmd.Parameters.AddWithValue("@p" & n, FVarArray(1, n))
                    Next
                    cmd.ExecuteNonQuery()
                End If

                FVarArray = Nothing

                ' Links the invoice being saved to the new BoM header, so the header insert above
                ' must run first.
                ExecuteQuery("update saletax_m set BoM_SaleTaxM_Id=" & BoM2_SaleTaxM_Id & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

                Dim TempSaletaxD_Id As Object = ""
                Dim Str2 As String = ""
                FVarArray = Nothing
                Var_Count = 0

                ' Each grid line is expanded separately; a grid line whose item has no valid
                ' recipe adds no detail lines.
                For m As Integer = 0 To Grd_SaleTax.Rows.Count - 1

                    With Grd_SaleTax.Rows(m)
                        ' Only recipes whose valid_from to valid_to window covers the invoice date
                        ' are used, and every component row of every matching recipe header
                        ' becomes a detail line.
                        Dim Cmd3 As New MySqlCommand("SELECT items_receipe2_m.qty AS m_qty ,items_receipe2_m.qty_unitid AS m_qty_unitid ,items_receipe2_m.item_id AS m_item_id ,items_receipe2_d.item_id AS d_item_id ,items_receipe2_d.qty AS d_qty ,items_receipe2_d.qty_unitid AS d_qty_unitid  FROM items_receipe2_m INNER Join items_receipe2_d ON (items_receipe2_m.items_receipem_id = items_receipe2_d.items_receipem_id) where items_receipe2_m.item_id=@item_id and @dated between valid_from and valid_to", conn)
                        Cmd3.Parameters.AddWithValue("@item_id", .Cells("Item #").Value)
                        Cmd3.Parameters.AddWithValue("@dated", MySqlDateTime(Dt_SaleTax.Value))
                        MyDs3 = New DataSet
                        Dim Da3 As New MySqlDataAdapter(Cmd3)
                        Da3.Fill(MyDs3, "items_receipe2_m")

                        For n As Integer = 0 To MyDs3.Tables(0).Rows.Count - 1
                            ' The field list restarts for each component; the array was cleared at
                            ' the end of the previous component, so ReDim Preserve creates a fresh
                            ' one here.
                            Var_Count = 0
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "saletaxm_id"
                            FVarArray(1, Var_Count) = BoM2_SaleTaxM_Id
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "TempSaletaxD_Id"
                            ' The grid's Trans # is kept as TempSaletaxD_Id so each component line
                            ' can be traced to the invoice line it came from.
                            FVarArray(1, Var_Count) = .Cells("Trans #").Value
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            ' The grid's To and From locations are stored the other way round on
                            ' the BoM line.
                            FVarArray(0, Var_Count) = "locationD_id"
                            FVarArray(1, Var_Count) = MyConvertToDecimal(.Cells("To Location #").Value)
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "locationDTo_id"
                            FVarArray(1, Var_Count) = MyConvertToDecimal(.Cells("From Location #").Value)
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "item_id"
                            FVarArray(1, Var_Count) = MyDs3.Tables(0).Rows(n).Item("d_item_id")
                            Var_Count += 1

                            ' Scales the component by the ratio of sold quantity to recipe batch
                            ' size, e.g. 10 sold, recipe for 2 using 3 of a component gives 10 / 2
                            ' * 3 = 15; a zero m_qty makes this division fail.
                            Dim TotalQty As Object = (MyConvertToDecimal(.Cells(Qty_Caption).Value) / MyDs3.Tables(0).Rows(n).Item("m_qty")) * MyDs3.Tables(0).Rows(n).Item("d_qty")

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "qty"
                            ' With QtyPositve = 0 the 15 from the example above is stored as -15.
                            FVarArray(1, Var_Count) = IIf(QtyPositve = 0, 0 - TotalQty, TotalQty)
                            Var_Count += 1
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "qty2"
                            FVarArray(1, Var_Count) = 1
                            Var_Count += 1
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "qty3"
                            FVarArray(1, Var_Count) = 1
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "unit_id"
                            FVarArray(1, Var_Count) = MyDs3.Tables(0).Rows(n).Item("d_qty_unitid")
                            Var_Count += 1
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "unit_equalto"
                            ' The conversion factor for the component's recipe unit comes from
                            ' UnitEqualTo for that item and unit.
                            FVarArray(1, Var_Count) = UnitEqualTo(MyDs3.Tables(0).Rows(n).Item("d_item_id"), MyDs3.Tables(0).Rows(n).Item("d_qty_unitid"))
                            Var_Count += 1
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "rate_unitid"
                            FVarArray(1, Var_Count) = MyDs3.Tables(0).Rows(n).Item("d_qty_unitid")
                            Var_Count += 1
                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "RateCurrency_Id"
                            FVarArray(1, Var_Count) = .Cells("CurrencyRate_id").Value

                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "seq_id"
                            ' seq_id follows the grid position, so all components of one grid line
                            ' share the same sequence number.
                            FVarArray(1, Var_Count) = m + 1
                            Var_Count += 1


                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "carry_unitid"
                            FVarArray(1, Var_Count) = MyDs3.Tables(0).Rows(n).Item("d_qty_unitid")
                            Var_Count += 1

                            ReDim Preserve FVarArray(2, Var_Count)
                            FVarArray(0, Var_Count) = "zakat_unitid"
                            FVarArray(1, Var_Count) = MyDs3.Tables(0).Rows(n).Item("d_qty_unitid")
                            Var_Count += 1

                            Dim IVal2 As String = "("

                            For z As Integer = 0 To Var_Count - 1
                                IVal2 = IVal2 & IIf(IVal2 = "(", "", ",") & "@p" & z
                            Next

                            IVal2 = IVal2 & ")"

                            If Len(IVal2) > 0 Then
                                Str2 = ""
                                For z As Integer = 0 To Var_Count - 1
                                    Str2 = Str2 & IIf(Str2 = "", "", ",") & FVarArray(0, z)
                                Next
                                Dim cmd As MySqlCommand
                                cmd = New MySqlCommand("insert into saletax_d (" & Str2 & ") values " & IVal2, conn)
                                For z As Integer = 0 To Var_Count - 1
                                    cmd.Parameters.AddWithValue("@p" & z, FVarArray(1, z))
                                Next
                                cmd.ExecuteNonQuery()
                            End If

                            ' Clearing the array here is what lets the next component start from
                            ' an empty field list.
                            FVarArray = Nothing

                        Next
                    End With
                Next

            End With
        End If

        ' Postings run only when the form-level switches equal 1, and always against the BoM
        ' header id rather than the invoice id.
        If FinancialEntries = 1 Then
            update_financials(4, BoM2_SaleTaxM_Id)
        End If

        If StockEntries = 1 Then
            update_StockEntries(2, BoM2_SaleTaxM_Id)
        End If
    End Sub

    Private Sub Update_SaletaxMTotal()

    End Sub

    ''' <summary>
    ''' Recomputes each detail line's share of the header's Transportation_Charges, using the mode
    ''' in TransportRationalizeOnValueOrWeight.
    ''' </summary>
    Private Sub Update_TransportationRationalized_Edited(ByVal SaletaxM_Id As Long)
        If MyConvertToDecimal(Txt_TransportCharges.Text) = 0 Then

            Dim cmd As MySqlCommand

            ' This branch uses the invoice in Txt_Id rather than the SaletaxM_Id argument, and
            ' sets every line's share to zero.
            cmd = New MySqlCommand("update saletax_d set Transportation_rationalized=0 where saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text), conn)
            cmd.ExecuteNonQuery()

        ElseIf MyConvertToDecimal(Txt_TransportCharges.Text) > 0 And transporter_visible = 1 Then

            ' Reached only when the charge is above zero and transporter_visible is 1; a negative
            ' charge, a hidden transporter, or a mode other than 1 or 2 leaves all lines
            ' unchanged.
            Select Case TransportRationalizeOnValueOrWeight

                Case 1

                    ' Both header totals must already be saved on saletax_m, because the shares
                    ' are worked out from stored values, not from the form.
                    Dim MyDs As DataSet = MyDataSet("select TotalAfterFreight,Transportation_Charges from saletax_m where saletaxm_id=" & SaletaxM_Id, "saletax_m")
                    If MyDs.Tables(0).Rows.Count > 0 Then
                        Dim MyDs2 As DataSet = MyDataSet("select * from saletax_d where saletaxm_id=" & SaletaxM_Id, "saletax_d")

                        For n As Integer = 0 To MyDs2.Tables(0).Rows.Count - 1

                            ' Share by value is line amount over TotalAfterFreight times the
                            ' charge, e.g. 200 / 1000 * 50 = 10; a zero TotalAfterFreight makes
                            ' the division fail.
                            Dim Amount As Decimal = (MyDs2.Tables(0).Rows(n).Item("amount") / MyDs.Tables(0).Rows(0).Item("TotalAfterFreight")) * MyDs.Tables(0).Rows(0).Item("Transportation_Charges")

                            ' The sign follows the form-level QtyPositve, so a share of 10 is
                            ' written as -10 when it is 0.
                            ExecuteQuery("update saletax_d set transportation_Rationalized=" & IIf(QtyPositve = 0, 0 - Amount, Amount) & " where saletaxd_id = " & MyDs2.Tables(0).Rows(n).Item("saletaxd_id"))
                        Next
                    End If

                Case 2

                    Dim MyDs As DataSet = MyDataSet("select TotalWeight,Transportation_Charges from saletax_m where saletaxm_id=" & SaletaxM_Id, "saletax_m")
                    If MyDs.Tables(0).Rows.Count > 0 Then
                        ' The inner join on items_unit means detail lines whose item and unit have
                        ' no items_unit row get no new share.
                        Dim MyDs2 As DataSet = MyDataSet("select saletax_d.*,items_unit.weight from saletax_d inner join items_unit on saletax_d.item_id=items_unit.item_id and saletax_d.unit_id=items_unit.itemunit_id where saletaxm_id=" & SaletaxM_Id, "saletax_d")

                        For n As Integer = 0 To MyDs2.Tables(0).Rows.Count - 1
                            ' Share by weight is line weight over TotalWeight times the charge,
                            ' e.g. qty 4 x unit_equalto 12 x weight 0.5 = 24, then 24 / 120 x 60 =
                            ' 12.
                            Dim Amount As Decimal = (((MyDs2.Tables(0).Rows(n).Item("Qty") * MyDs2.Tables(0).Rows(n).Item("unit_equalto")) * MyDs2.Tables(0).Rows(n).Item("Weight")) / MyDs.Tables(0).Rows(0).Item("TotalWeight")) * MyDs.Tables(0).Rows(0).Item("Transportation_Charges")
                            ' Each line is updated by its own saletaxd_id, with the share written
                            ' straight into the SQL text and negated when QtyPositve is 0.
                            ExecuteQuery("update saletax_d set transportation_Rationalized=" & IIf(QtyPositve = 0, 0 - Amount, Amount) & " where saletaxd_id = " & MyDs2.Tables(0).Rows(n).Item("saletaxd_id"))
                        Next
                    End If

            End Select

        End If


    End Sub

End Class

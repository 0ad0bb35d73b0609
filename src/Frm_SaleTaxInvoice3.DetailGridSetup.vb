' Spreads invoice-level amounts over the detail rows in saletax_d and builds the columns of the
' detail grid. The discount and freight methods read each row's "Amount" and "Trans #" cells from
' Grd_SaleTax, so they only work once SetupDetailGrid has created those columns and the grid has
' been filled. Each row's share is its Amount divided by Txt_GrandTotal, times the invoice total
' being spread. Update_ValueAdditionRationalized works from the database alone, keyed by a master
' id. All of these write through the shared connection conn. SetupDetailGrid lays out fixed
' columns first, then up to four blocks in the order given by DetailColumn_Sorting, then trailing
' columns.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Newtonsoft.Json.Linq
Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form


    ''' <summary>
    ''' Writes each row's share of the two special discounts into Disc_Rationalized, but only when
    ''' at least one tender discount is visible. For example, Amount 200, grand total 1000 and
    ''' discounts 30 + 20 give 0.2 × 50 = 10, which is stored as -10 when QtyPositve is 0. If
    ''' neither visibility flag is 1, or the discounts add up to less than zero, nothing is written.
    ''' </summary>
    Private Sub Update_DiscRationalized_Edited()
        If MyConvertToDecimal(Txt_SpecialDiscount.Text) + MyConvertToDecimal(Txt_SpecialDiscount2.Text) = 0 And (DiscTender_Visible = 1 Or DiscTender2_Visible = 1) Then
            ' A zero discount resets every detail row of the invoice in one statement keyed by the
            ' master id. The loop below instead updates one row at a time by its "Trans #" detail
            ' id.
            Dim cmd As New MySqlCommand("update saletax_d set Disc_Rationalized=0 where saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text), conn)
            cmd.ExecuteNonQuery()

        ElseIf MyConvertToDecimal(Txt_SpecialDiscount2.Text) + MyConvertToDecimal(Txt_SpecialDiscount.Text) > 0 And (DiscTender_Visible = 1 Or DiscTender2_Visible = 1) Then
            For K As Integer = 0 To Grd_SaleTax.RowCount - 1
                Dim Disc_Rationalized As Decimal = (MyConvertToDecimal(Grd_SaleTax.Rows(K).Cells("Amount").Value) / MyConvertToDecimal(Txt_GrandTotal.Text)) * (MyConvertToDecimal(Txt_SpecialDiscount.Text) + MyConvertToDecimal(Txt_SpecialDiscount2.Text))
                Dim cmd As New MySqlCommand("update saletax_d set Disc_Rationalized=@Disc_Rationalized where saletaxd_id = @saletaxd_id", conn)
                cmd.Parameters.AddWithValue("@Disc_Rationalized", IIf(QtyPositve = 0, -Disc_Rationalized, Disc_Rationalized))
                cmd.Parameters.AddWithValue("@saletaxd_id", Grd_SaleTax.Rows(K).Cells("Trans #").Value)
                cmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Symbol1 sets the sign of the freight shares from the freight account and QtyPositve. With
    ''' account 1, shares are negative when QtyPositve is 0. Account 2 reverses this. Any other
    ''' account value leaves Symbol1 empty, so the shares stay positive.
    ''' </summary>
    Private Sub update_freightrationalized()
        Dim Symbol1 As String = ""
        If Cmb_FreightAccount.SelectedValue = 1 Then
            Select Case QtyPositve
                Case 0
                    Symbol1 = "-"
                Case 1
                    Symbol1 = "+"
            End Select
        ElseIf Cmb_FreightAccount.SelectedValue = 2 Then
            Select Case QtyPositve
                Case 0

                    Symbol1 = "+"
                Case 1
                    Symbol1 = "-"
            End Select

        End If

        ' Freight is written only when FreightVisible is 1. A zero charge resets every row of the
        ' invoice, and a negative charge writes nothing.
        If MyConvertToDecimal(Txt_FreightCharges.Text) = 0 And FreightVisible = 1 Then
            Dim cmd As New MySqlCommand("update saletax_d set Freight_Rationalized=0 where saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text), conn)
            cmd.ExecuteNonQuery()

        ElseIf MyConvertToDecimal(Txt_FreightCharges.Text) > 0 And FreightVisible = 1 Then
            For K As Integer = 0 To Grd_SaleTax.RowCount - 1
                ' For example, Amount 250, grand total 1000 and freight 40 give 10. This becomes
                ' -10 for account 2 with QtyPositve 1.
                Dim Freight_Rationalized As Decimal = (Grd_SaleTax.Rows(K).Cells("Amount").Value / MyConvertToDecimal(Txt_GrandTotal.Text)) * MyConvertToDecimal(Txt_FreightCharges.Text)
                Dim cmd As New MySqlCommand("update saletax_d set Freight_Rationalized=@Freight_Rationalized where saletaxd_id = @saletaxd_id", conn)
                cmd.Parameters.AddWithValue("@Freight_Rationalized", IIf(Symbol1 = "-", -Freight_Rationalized, Freight_Rationalized))
                cmd.Parameters.AddWithValue("@saletaxd_id", Grd_SaleTax.Rows(K).Cells("Trans #").Value)
                cmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the value-addition columns of invoice m_id in two passes. The first pass sets
    ''' base values from the TotalAfterSpecialDiscount sum of the invoices whose Against_mId is
    ''' m_id. The second pass adds each row's carry amount on top.
    ''' </summary>
    Private Sub Update_ValueAdditionRationalized(ByVal m_id As Integer)

        Dim RS_Against_Vouchers As DataSet = MyDataSet("select ifnull(sum(TotalAfterSpecialDiscount),0) as SumOfTotalAfterSpecialDiscount from saletax_m where Against_mId=" & m_id, "saletax_m")
        ' A positive sum is spread by each row's share of this invoice's GrandTotal. Otherwise the
        ' else branch resets the rows to their plain amounts.
        If RS_Against_Vouchers.Tables(0).Rows(0).Item(0) > 0 Then

            Dim RS As DataSet = MyDataSet("select Grandtotal from saletax_m where saletaxm_id=" & m_id, "saletax_m")
            If RS.Tables(0).Rows.Count > 0 Then
                Dim rs_d As DataSet = MyDataSet("select saletaxd_id, Amount, Carry*func_itemMultiplier(item_id,Carry_UnitId)*Qty*unit_equalto*Qty2 as Carry_Amount  from saletax_d inner join saletax_m on saletax_d.saletaxm_id=saletax_m.saletaxm_id where saletax_d.saletaxm_id=" & m_id, "saletax_d")
                For K As Integer = 0 To rs_d.Tables(0).Rows.Count - 1
                    Dim ValueAddition As Decimal = 0
                    ' For example, amount 300, GrandTotal 1200 and a linked sum of 400 give
                    ' ValueAddition 100, AmountAfterValueAddition 400. A zero GrandTotal leaves
                    ' ValueAddition at 0, but the row is still updated. A DBNull sum counts as 0.
                    If RS.Tables(0).Rows(0).Item(0) <> 0 Then ValueAddition = (rs_d.Tables(0).Rows(K).Item("amount") / RS.Tables(0).Rows(0).Item(0)) * IIf(TypeOf (RS_Against_Vouchers.Tables(0).Rows(0).Item("SumOfTotalAfterSpecialDiscount")) Is DBNull, 0, RS_Against_Vouchers.Tables(0).Rows(0).Item("SumOfTotalAfterSpecialDiscount"))
                    ' The rate is recomputed per base unit, (ValueAdded + amount) / (qty ×
                    ' unit_equalto). The selling-expense columns are cleared every time.
                    Dim cmd As New MySqlCommand("update saletax_d set   ValueAdded=" & ValueAddition & " ,RateAfterValueAddition=(" & ValueAddition & "+amount)/(qty*unit_equalto)  ,AmountAfterValueAddition=" & ValueAddition & "+amount ,SellingExpAdded=" & 0 & " ,RateAfterSellingExpAddition=" & 0 & " ,AmountAfterSellingExpAddition=" & 0 & " where saletaxd_id = " & rs_d.Tables(0).Rows(K).Item(0), conn)
                    cmd.ExecuteNonQuery()
                Next
            End If
        Else
            ' With no positive linked total, the rate becomes the line rate times the invoice's
            ' ExchangeRate, and the amount is copied unchanged.
            ExecuteQuery("update saletax_d set  ValueAdded=0 ,RateAfterValueAddition=rate*(select ExchangeRate from saletax_m where saletax_m.saletaxm_id=saletax_d.saletaxm_id) ,AmountAfterValueAddition=amount ,SellingExpAdded=0 ,RateAfterSellingExpAddition=0 ,AmountAfterSellingExpAddition=0 where saletaxm_id = " & m_id)
        End If

        ' The carry pass runs after either branch and adds Carry_Amount (Carry ×
        ' func_itemMultiplier × Qty × unit_equalto × Qty2) to ValueAdded and
        ' AmountAfterValueAddition, and Carry to the rate. The first pass has already rewritten
        ' the base values, so calling the method again does not stack the carry twice.
        Dim rs_jobs As Object = MyDataSet("select saletaxd_id, Amount,Carry, Carry*func_itemMultiplier(item_id,Carry_UnitId)*Qty*unit_equalto*Qty2 as Carry_Amount  from saletax_d inner join saletax_m on saletax_d.saletaxm_id=saletax_m.saletaxm_id where saletax_d.saletaxm_id=" & m_id, "saletax_d")
        For j As Object = 0 To rs_jobs.Tables(0).Rows.Count - 1
            Dim cmd As New MySqlCommand("update saletax_d set   ValueAdded=ValueAdded+" & rs_jobs.Tables(0).Rows(j).Item("carry_amount") & " ,RateAfterValueAddition=RateAfterValueAddition+" & rs_jobs.Tables(0).Rows(j).Item("carry") & " ,AmountAfterValueAddition=AmountAfterValueAddition+" & rs_jobs.Tables(0).Rows(j).Item("carry_amount") & " where saletaxd_id = " & rs_jobs.Tables(0).Rows(j).Item(0), conn)
            cmd.ExecuteNonQuery()

        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns from scratch. Each column is visible only when its flag equals
    ''' 1. Link # and Link Dt are added only when Linked_Grid is True. Hidden id columns sit next to
    ''' the display columns they back.
    ''' </summary>
    Public Sub SetupDetailGrid(ByVal Grd As DataGridView, ByVal Linked_Grid As Boolean)
        With Grd
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Temp Trans #", False, 0)
            If Linked_Grid Then
                CreateTextBoxCol(Grd, "Link #", IIf(DetailLinked = 1, True, False), 0)
                CreateTextBoxCol(Grd, "Link Dt", IIf(DetailLinked = 1, True, False), 0)
            End If
            CreateTextBoxCol(Grd, "Job_SaleTaxD_id", False, 0)
            CreateTextBoxCol(Grd, "Job", IIf(Job_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Order_SaleTaxD_id", False, 0)
            CreateTextBoxCol(Grd, "Order", IIf(Order_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Contract_id", False, 0)
            CreateTextBoxCol(Grd, "Contract #", IIf(Contract_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Group", IIf(group_visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "From Location #", False, 0)
            CreateTextBoxCol(Grd, FromLocationD_Caption, IIf(FromLocationD_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "To Location #", False, 0)
            CreateTextBoxCol(Grd, ToLocationD_Caption, IIf(ToLocationD_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "QtyIMEI_Id", False, 0)
            ' Only the first four characters of DetailColumn_Sorting are read. "QIRA" puts the
            ' quantity block before the item block. Unknown letters, or a string shorter than four
            ' characters, add nothing for that position. A repeated letter adds its block twice.
            For J As Integer = 1 To 4
                Select Case Mid(DetailColumn_Sorting, J, 1)
                    Case "I"
                        Call SetupDetailGrid_I(Grd)
                    Case "Q"
                        Call SetupDetailGrid_Q(Grd)
                    Case "R"
                        Call SetupDetailGrid_R(Grd)
                    Case "A"
                        Call SetupDetailGrid_A(Grd)
                End Select
            Next

            CreateTextBoxCol(Grd, "Linked with", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "DC", False, 0)
            CreateTextBoxCol(Grd, "S.No.", IIf(SeqIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Weight", IIf(WeightVisible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Edit_Status", False, 0)
            CreateTextBoxCol(Grd, "Type", IIf(LineItemTransType_Visible = 1, True, False), 0)
            ' Clears any rows left from earlier, since the column set has just been replaced.
            .RowCount = 0
        End With
        ' Header clicks can't reorder the rows, so rows stay in the order they were entered.
        For Each col As DataGridViewColumn In Grd.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Adds the item block: identifiers, barcode, name, optional size and color, the two remark
    ''' columns, and serial and attribute columns. Serialized_Inventory_Compact decides whether the
    ''' serial data is shown in the main grid or in Grd_Serial.
    ''' </summary>
    Private Sub SetupDetailGrid_I(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item Local #", IIf(ItemDisplayId_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Barcode_Caption, IIf(BarcodeActive = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item / Product Name", True, 0)
        ' The size and color id/name pairs are created only when their flag is 1. When the flag is
        ' 0, these columns don't exist in the grid at all, rather than being hidden.
        If Size_Visible = 1 Then
            CreateTextBoxCol(Grd, "size_id", False, 0)
            CreateTextBoxCol(Grd, "Size", IIf(Size_Visible = 1, True, False), 0)
        End If
        If color_visible = 1 Then
            CreateTextBoxCol(Grd, "color_id", False, 0)
            CreateTextBoxCol(Grd, "Color", IIf(color_visible = 1, True, False), 0)
        End If
        CreateTextBoxCol(Grd, LineRemark_Caption, IIf(LineRemarks_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, LineRemark2_Caption, IIf(LineRemarks2_Visible = 1, True, False), 0)

        If Serialized_Inventory_Compact = 0 Then
            ' A serial or attribute column is shown only if serialization is on, its caption is
            ' not empty, and its own visibility flag is 1.
            CreateTextBoxCol(Grd, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And Len(SerialNumber_Caption) > 0 And Serial_visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, Attrib1_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, Attrib2_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, Attrib3_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, Attrib4_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, Attrib5_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1, True, False), 0)
            Grd_Serial.Visible = False
        ElseIf Serialized_Inventory_Compact = 1 Then
            ' In compact mode the main grid still gets the serial and attribute columns, but
            ' hidden, so it has the same set of columns in both modes. Grd_Serial is rebuilt to
            ' show them instead. Any compact value other than 0 or 1 adds no serial columns and
            ' leaves Grd_Serial as it was.
            CreateTextBoxCol(Grd, SerialNumber_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib1_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib2_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib3_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib4_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib5_Caption, False, 0)
            Grd_Serial.Visible = True
            Grd_Serial.ColumnCount = 0
            Grd_Serial.RowHeadersVisible = False
            CreateTextBoxCol(Grd_Serial, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And Len(SerialNumber_Caption) > 0 And Serial_visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib1_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib2_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib3_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib4_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib5_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, "Edit_Status", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Adds the quantity block. The main Qty_Caption column is always visible. Its unit id is kept
    ''' in a hidden column next to the visible unit name.
    ''' </summary>
    Private Sub SetupDetailGrid_Q(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "Qty. Type", IIf(FOC_Active = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty3_Caption, IIf(Qty3_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty2_Caption, IIf(Qty2_Visible = 1, True, False), 0)
        ' Captions here are built from Qty_Caption. A caption of "Qty" gives "Qty in Hand" and
        ' "Qty Unit".
        CreateTextBoxCol(Grd, Qty_Caption & " in Hand", IIf(QtyInHandColumn_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty_Caption, True, 0)

        CreateTextBoxCol(Grd, "QtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, Qty_Caption & " Unit", IIf(Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total Pcs", IIf(TotalPcs_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Stick Count", IIf(TotalPacking_Visible = 1, True, False), 0)
    End Sub

End Class

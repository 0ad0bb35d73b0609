' Builds the record-selection formula string for the sale tax report from the form's filter
' controls. The checked entries in four check lists are first joined into comma-separated id
' lists. The lower date bound is then prepared in Y. A single expression joins one "condition and
' " clause for each filled control and ends with True, which closes the chain. The fiscal year,
' company and voucher type clauses are added whatever the user fills in, so an empty form still
' filters on those three.
Imports DORNEMEX.Common
Imports iGreen

Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

#Region "Make Criteria"

    ''' <summary>
    ''' The result depends only on the current control values. Cmb_FiscalYear and Cmb_Companies need
    ''' a selected value because their clauses are never skipped.
    ''' </summary>
    Private Function MakeCriteria() As String
        '=========== Check for selected items then make Item array to pass in selection formula
        Dim Item As String = ""
        ' Checked items are read late-bound as Object and indexed by column name, so each checked
        ' entry must expose an item_id field.
        For Each Dr As Object In Me.Lst_Item_n.CheckedItems
            ' The first id starts the list and each later id is appended after a comma. Checked
            ' ids 5, 9 and 12 give "5,9,12", which is placed inside the saletax_d.item_id in [...]
            ' clause below.
            Item = IIf(Len(Item) = 0, Dr("item_id").ToString, Item & "," & Dr("item_id").ToString)
        Next
        '==========================================================================================

        '=========== Check for selected customers then make customers array to pass in selection formula
        Dim customer As String = ""
        ' Same joining pattern, reading the customer_id column of each checked customer.
        For Each Dr As Object In Me.Lst_Party_n.CheckedItems
            ' An empty result means no customers are checked, and the customer_id in [...] clause
            ' is then left out.
            customer = IIf(Len(customer) = 0, Dr("customer_id").ToString, customer & "," & Dr("customer_id").ToString)
        Next
        '==========================================================================================

        '=========== Check for selected Customer Types then make customer type array to pass in selection formula
        Dim custType As String = ""
        ' These ids are read from the customertype_id column and are later matched against
        ' {saletax_m.rep_id}.
        For Each Dr As Object In Me.Lst_Representative_n.CheckedItems
            custType = IIf(Len(custType) = 0, Dr("customertype_id").ToString, custType & "," & Dr("customertype_id").ToString)
        Next
        '==========================================================================================
        Dim itemType As String = ""
        ' This list also reads the customertype_id column of each checked entry. It feeds the
        ' itemscategory_id in [...] clause, which is added only while Tlp_ItemType_n is visible.
        For Each Dr As Object In Me.Lst_ItemType_n.CheckedItems
            itemType = IIf(Len(itemType) = 0, Dr("customertype_id").ToString, itemType & "," & Dr("customertype_id").ToString)
        Next

        ' Y holds the lower date clause. It is joined into the formula only when Dt_From is
        ' checked.
        Dim Y As String = ""
        ' The lower date bound never falls before AgingStarting_Date: a later or equal Dt_From is
        ' used as picked, and an earlier one is raised to the opening date.
        If Dt_From.Checked And Dt_From.Value >= AgingStarting_Date Then
            ' The bound is split into year, month, day, hour, minute and second so the picked time
            ' of day is kept, unlike the expiry bounds below, which use Date with no time part.
            Y = "{saletax_m.dated} >= Datetime (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & "," & Hour(Dt_From.Value) & "," & Minute(Dt_From.Value) & "," & Second(Dt_From.Value) & ") and "
        ElseIf Dt_From.Checked And Dt_From.Value < AgingStarting_Date Then
            ' The opening date's own time of day is carried into the bound as well.
            Y = "{saletax_m.dated} >= Datetime (" & Year(AgingStarting_Date) & "," & Month(AgingStarting_Date) & "," & DateAndTime.Day(AgingStarting_Date) & "," & Hour(AgingStarting_Date) & "," & Minute(AgingStarting_Date) & "," & Second(AgingStarting_Date) & ") and "
        ElseIf Dt_From.Checked = False Then
            Y = "{saletax_m.dated} >= Datetime (" & Year(AgingStarting_Date) & "," & Month(AgingStarting_Date) & "," & DateAndTime.Day(AgingStarting_Date) & "," & Hour(AgingStarting_Date) & "," & Minute(AgingStarting_Date) & "," & Second(AgingStarting_Date) & ") and "
        End If

        ' Invoice bounds are added only when the text is numeric, and the value goes through
        ' MyConvertToDecimal, so "120" gives "{saletax_m.display_id} >= 120 and ". Combo ids are
        ' inserted unquoted, and an empty MyId drops that clause. Text values are wrapped in
        ' single quotes with each quote doubled, so a'b becomes 'a''b'. Ref and remarks are
        ' upper-cased on both sides and wrapped in * wildcards, which makes them case-insensitive
        ' contains matches. A letterhead value of 0 adds no letterhead clause. The item type and
        ' parent token clauses also require their panels to be visible. The voucher type list
        ' comes from baseTrans_VoucherType_Id. The final True completes the trailing "and" left by
        ' the last clause.
        Return "" &
                IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{saletax_m.display_id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") &
                IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{saletax_m.display_id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") &
                IIf(Dt_From.Checked = False, "", Y) &
                IIf(Dt_To.Checked = False, "", "{saletax_m.dated} <= Datetime (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & "," & Hour(Dt_To.Value) & "," & Minute(Dt_To.Value) & "," & Second(Dt_To.Value) & ") and ") &
                IIf(SlcMultiCombo_Item.MyId = "", "", "{items.item_name} = '" & Replace(SlcMultiCombo_Item.MyText, "'", "''") & "' and  ") &
                IIf(Item = "", "", "{saletax_d.item_id} in [" & Item & "] and  ") &
                IIf(SlcMultiCombo_ItemClass.MyId = "", "", "{items.head_Itemid} = " & SlcMultiCombo_ItemClass.MyId & " and  ") &
                 IIf(SlcMultiCombo_Customer.MyId = "", "", "{saletax_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") &
                  IIf(customer = "", "", "{saletax_m.customer_id} in [" & customer & "] and  ") &
                IIf(MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) <> 0 And Tlp_ItemType.Visible = True, "{items.itemscategory_id} = " & MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) & " and  ", "") &
                 IIf(itemType <> "" And Tlp_ItemType_n.Visible = True, "{items.itemscategory_id} in [" & itemType & "] and  ", "") &
                IIf(SlcMultiCombo_CustType.MyId = "", "", "{customers.customertype_id} = " & SlcMultiCombo_CustType.MyId & " and  ") &
                IIf(SlcMultiCombo_Location.MyId = "", "", "{saletax_d.locationD_id} = " & SlcMultiCombo_Location.MyId & " and  ") &
                IIf(SlcMultiCombo_LocationTo.MyId = "", "", "{saletax_d.locationDto_id} = " & SlcMultiCombo_LocationTo.MyId & " and  ") &
                IIf(SlcMultiCombo_Representative.MyId = "", "", "{saletax_m.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") &
                 IIf(custType = "", "", "{saletax_m.rep_id} in [" & custType & "] and  ") &
                IIf(SlcMultiCombo_RepHead.MyId = "", "", "{rep.head_coaid} = " & SlcMultiCombo_RepHead.MyId & " and  ") &
                IIf(SlcMultiCombo_Middleman.MyId = "", "", "{saletax_m.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") &
                IIf(SlcMultiCombo_Zone.MyId = "", "", "{customers.zone_id} = " & SlcMultiCombo_Zone.MyId & " and  ") &
                "{saletax_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " &
                "{saletax_m.companies_id} = " & Cmb_Companies.SelectedValue & " and  " &
                IIf(Cmb_LetterHeads.SelectedValue = 0, "", "{saletax_m.letterhead_id} = " & Cmb_LetterHeads.SelectedValue & " and  ") &
                "{saletax_m.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " &
                IIf(Txt_Serial.Text = "", "", "{saletax_d.Serial} = '" & Replace(Txt_Serial.Text, "'", "''") & "' and  ") &
                        IIf(Dt_ExpiryFrom.Checked = True, "{saletax_d.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & Month(Dt_ExpiryFrom.Value) & "," & DateAndTime.Day(Dt_ExpiryFrom.Value) & ") and ", "") &
                        IIf(Dt_ExpiryTo.Checked = True, "{saletax_d.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & Month(Dt_ExpiryTo.Value) & "," & DateAndTime.Day(Dt_ExpiryTo.Value) & ") and ", "") &
                IIf(Cmb_Attrib2.Text = "", "", "{saletax_d.Attrib2} = '" & Replace(Cmb_Attrib2.Text, "'", "''") & "' and  ") &
                        IIf(Cmb_Attrib3.Text = "", "", "{saletax_d.Attrib3} = '" & Replace(Cmb_Attrib3.Text, "'", "''") & "' and  ") &
                        IIf(Cmb_Attrib4.Text = "", "", "{saletax_d.Attrib4} = '" & Replace(Cmb_Attrib4.Text, "'", "''") & "' and  ") &
                        IIf(Cmb_Attrib5.Text = "", "", "{saletax_d.Attrib5} = '" & Replace(Cmb_Attrib5.Text, "'", "''") & "' and  ") &
                        IIf(Txt_Ref.Text = "", "", "UCASE({saletax_m.ref_no}) like '*" & Replace(UCase(Txt_Ref.Text), "'", "''") & "*' and  ") &
                IIf(Me.Txt_Remarks.Text = "", "", "UCASE({saletax_m.remarks}) like '*" & Replace(UCase(Me.Txt_Remarks.Text), "'", "''") & "*' and  ") &
                IIf(SlcMultiCombo_BrandCust.MyId = "", "", "{items.BrandCust_Id} = " & SlcMultiCombo_BrandCust.MyId & " and  ") &
                IIf(SlcMultiCombo_Brand.MyId = "", "", "{items.Brand_Id} = " & SlcMultiCombo_Brand.MyId & " and  ") &
                IIf(SlcMultiCombo_Origin.MyId = "", "", "{items.origin_id} = " & SlcMultiCombo_Origin.MyId & " and  ") &
                IIf(SlcMultiCombo_Group1.MyId = "", "", "{items.group1_id} = " & SlcMultiCombo_Group1.MyId & " and  ") &
                IIf(SlcMultiCombo_Group2.MyId = "", "", "{items.group2_id} = " & SlcMultiCombo_Group2.MyId & " and  ") &
                        IIf(IsNumeric(Me.Txt_ParentSaletaxMId_From.Text) = False Or Tlp_ParentSaletaxMId.Visible = False, "", "{saletax_m_token.display_Id} >= " & MyConvertToDecimal(Me.Txt_ParentSaletaxMId_From.Text) & " and ") &
                        IIf(IsNumeric(Me.Txt_ParentSaletaxMId_To.Text) = False Or Tlp_ParentSaletaxMId.Visible = False, "", "{saletax_m_token.display_Id} <= " & MyConvertToDecimal(Me.Txt_ParentSaletaxMId_To.Text) & " and ") &
                IIf(SlcMultiCombo_DeliveryRoutes.MyId = "", "", "{customers.DeliveryRoute_Id} = " & SlcMultiCombo_DeliveryRoutes.MyId & " and  ") &
                "True"

    End Function

#End Region

End Class

' Loads the per-screen settings that the print and key handlers read, and lets the user close the
' screen or toggle the main window's side menu. Setup_VoucherType copies one vouchertype_trans row
' into form-level fields such as PrintType_Id, the Visible flags and TabOrEnterKey. It then uses
' the item and party voucher type ids it just read to load price captions and party switches. It
' must run after both combos hold a company and fiscal year, because all three queries filter on
' them. tb_Close_Click and Cmd_ShowMenu_Click change only the main window's padding, side panel
' and this form's menu caption.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this screen's settings from its vouchertype_trans row (company, fiscal year and
    ''' voucher type Me.Tag), as the invoice screen reads its own: the layout (PrintType_Id), the
    ''' print path, captions and shown filters, and the invoice voucher type it searches and prints
    ''' (vouchertypeTrans_id2); captions of its item list and switches of its party list from
    ''' vouchertype_item and vouchertype_cust.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' It returns early, leaving every setting unchanged, until the handle exists and both
        ' combos hold numeric selected values, as they do after ShowComboText in Shown.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Me.Cmb_Company.SelectedValue) Then Exit Sub
        ' Company, fiscal year and voucher type travel as parameters, so their values are never
        ' spliced into this query's text.
        Dim cmd As New MySqlCommand("select * from vouchertype_trans where company_id=@c and fiscalyear_id=@f and vouchertype_id=@v", conn)
        cmd.Parameters.AddWithValue("@c", Me.Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@f", Me.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@v", Me.Tag)
        Dim Ds_RecordSet As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(Ds_RecordSet, "vouchertype_trans")
        ' If several rows match, each overwrites the fields in turn, so the last row wins. With no
        ' row, every field keeps whatever value it held before.
        For i = 0 To Ds_RecordSet.Tables(0).Rows.Count - 1
            With Ds_RecordSet.Tables(0).Rows(i)
                AgainstVoucherType_Visible = .Item("AgainstVoucherType_Visible")
                Against_VoucherTypeId = .Item("Against_VoucherTypeId")
                AmountInWords_Visible = .Item("AmountInWords_Visible")
                Attrib1_Caption = .Item("Attrib1_Caption")
                Attrib1_Visible = .Item("Attrib1_Visible")
                Attrib2_Caption = .Item("Attrib2_Caption")
                Attrib2_Visible = .Item("Attrib2_Visible")
                Attrib3_Caption = .Item("Attrib3_Caption")
                Attrib3_Visible = .Item("Attrib3_Visible")
                Attrib4_Caption = .Item("Attrib4_Caption")
                Attrib4_Visible = .Item("Attrib4_Visible")
                Attrib5_Caption = .Item("Attrib5_Caption")
                Attrib5_Visible = .Item("Attrib5_Visible")
                CashAdj_Visible = .Item("CashAdj_Visible")
                CashTender_Visible = .Item("CashTender_Visible")
                CustomersLetterheadLink_Enabled = .Item("CustomersLetterheadLink_Enabled")
                Decimals = .Item("Decimals")
                DiscTender_Visible = .Item("DiscTender_Visible")
                Folio_Visible = .Item("Folio_Visible")
                FreightAccount_Caption = .Item("FreightAccount_Caption")
                FreightVisible = .Item("FreightVisible")
                FromLocationD_Caption = .Item("FromLocationD_Caption")
                FromLocationD_Visible = .Item("FromLocationD_Visible")
                Item_VoucherTypeId = .Item("Item_VoucherTypeId")
                Location_VoucherTypeId = .Item("Location_VoucherTypeId")
                PartyId_Visible = .Item("PartyId_Visible")
                Party_Visible = .Item("Party_Visible")
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                PaymentTermsVisible = .Item("PaymentTermsVisible")
                PreviousBalance_Visible = .Item("PreviousBalance_Visible")
                ' Tb_Print_Click picks its report class from this value, and layouts 52, 60 and 62
                ' also read the Visible flags set here.
                PrintType_Id = .Item("PrintType_Id")
                PrintWithoutPreview_Enabled = .Item("PrintWithoutPreview_Enabled")
                RateColumnVisible = .Item("RateColumnVisible")
                Rep_Visible = .Item("Rep_Visible")
                SavingColumn_Visible = .Item("SavingColumn_Visible")
                SearchBy_CustCellNumber = .Item("SearchBy_CustCellNumber")
                SerialNumber_Caption = .Item("SerialNumber_Caption")
                Serial_visible = .Item("Serial_visible")
                Serialized_Inventory = .Item("Serialized_Inventory")
                ' Frm_SaleTaxInvoice_KeyPress turns Enter into Tab only when this is 2.
                TabOrEnterKey = .Item("TabOrEnterKey")
                TermsConditions_Text = .Item("TermsConditions_Text")
                ToLocationD_Caption = .Item("ToLocationD_Caption")
                ToLocationD_Visible = .Item("ToLocationD_Visible")
                LetterHead_Id = .Item("LetterHead_Id")
                vouchertypeTrans_id2 = .Item("vouchertypeTrans_id2")
            End With
        Next
        ' Price captions come from the settings of the item list, address and cell switches from
        ' those of the party list, as on the invoice screen.
        Dim Ds_Item As DataSet = MyDataSet("select * from vouchertype_item where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ")", "vouchertype_item")
        ' Item_VoucherTypeId is pasted inside "in (...)", so a comma-separated list of ids works.
        ' It must already be set by the loop above, and the last returned row decides both
        ' captions.
        For i = 0 To Ds_Item.Tables(0).Rows.Count - 1
            With Ds_Item.Tables(0).Rows(i)
                DiscPrice_Caption = .Item("DiscPrice_Caption")
                RetailPrice_Caption = .Item("RetailPrice_Caption")
            End With
        Next
        ' This depends on Party_VoucherTypeId from the first loop, so it has to come after it. As
        ' above, the last matching row sets both switches.
        Dim Ds_Cust As DataSet = MyDataSet("select * from vouchertype_Cust where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Party_VoucherTypeId & ")", "vouchertype_cust")
        For i = 0 To Ds_Cust.Tables(0).Rows.Count - 1
            With Ds_Cust.Tables(0).Rows(i)
                Multidimensional_Address = .Item("Multidimensional_Address")
                Cell_Visible = .Item("Cell_Visible")
            End With
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Exactly two open forms means this one and one other. In that case the side panel is
        ' shown again with a 230-pixel left margin before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If Not mdiMain.TableLayoutPanel1.Visible Then
            ' A new Padding starts with all four sides at 0, so only the left margin of 230 is
            ' set, leaving room for the side menu.
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            ' The caption names the next action, and the ampersand makes M its access key.
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            Dim mypading As Padding
            ' A fresh Padding with Left 0 removes the margin entirely, so MDI children use the
            ' full width while the menu is hidden.
            mypading.Left = 0
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub
End Class

' Handles keyboard navigation and first-time setup for the sale tax invoice form. When
' TabOrEnterKey is 2, Enter is turned into Tab, except on the listed location, barcode, item-entry
' and transaction-type controls. Function keys move focus to fixed field groups, taking the first
' visible or enabled target in a set order. On first show, the form checks the user's Open right
' for the voucher type held in Me.Tag and disposes itself if there is none. Otherwise it fills the
' fiscal year and company combos, prepares the entry areas, refreshes, sizes the window and sets
' search defaults, then shows the Excel import buttons according to a separate right.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports SLTools.MathParser
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports System.Reflection.Emit
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter becomes Tab only when TabOrEnterKey equals 2; on any control named in the exclusion
    ''' list, Enter is left untouched by this handler.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Return) And TabOrEnterKey = 2 And _
            Not Me.ActiveControl.Name = "SlcMultiCombo_ToLocation" And Not Me.ActiveControl.Name = "SlcMultiCombo_FromLocation" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsBarcode" And Not Me.ActiveControl.Name = "SlcMultiCombo_ItemAddbyBarcode" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsQtyC" And Not Me.ActiveControl.Name = "Cmb_Units" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsMRP" And Not Me.ActiveControl.Name = "Tb_TxtItemsSaving" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsRateC" And Not Me.ActiveControl.Name = "Cmb_UnitRate" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsDiscPercent" And Not Me.ActiveControl.Name = "Tb_TxtItemsDiscValue" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsDisc2Percent" And Not Me.ActiveControl.Name = "Tb_TxtItemsDisc2Value" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsTaxPercent" And Not Me.ActiveControl.Name = "Tb_TxtItemsTaxValue" And _
            Not Me.ActiveControl.Name = "Tb_TxtItemsTax2Percent" And Not Me.ActiveControl.Name = "Tb_TxtItemsTax2Value" And _
            Not Me.ActiveControl.Name = "Tb_CmbTransType" Then
            ' SendKeys queues a Tab keystroke, so focus moves to the next control in tab order as
            ' if Tab had been pressed.
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Shortcuts are F1 for the entry line, F12 for payment, F3 for quantity, F9 for customer and
    ''' F10 for cell number; any other key falls through with no effect here.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then 'InLine Focus 
            ' F1 focuses the first visible control in this order: from location, to location,
            ' barcode, IgpId, then the item-by-barcode combo; if none is visible, focus stays
            ' where it is.
            If SlcMultiCombo_FromLocation.Visible = True Then
                SlcMultiCombo_FromLocation.Focus()
            Else
                If SlcMultiCombo_ToLocation.Visible = True Then
                    SlcMultiCombo_ToLocation.Focus()
                Else
                    If Tb_TxtItemsBarcode.Visible = True Then
                        Tb_TxtItemsBarcode.Focus()
                    Else
                        If Txt_IgpId.Visible = True Then
                            Txt_IgpId.Focus()
                        Else
                            If SlcMultiCombo_ItemAddbyBarcode.Visible = True Then
                                SlcMultiCombo_ItemAddbyBarcode.Focus()
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 sets the shared form state ToggleBetweenBarcodeandGrid and F12_Pressed before
            ' choosing a payment field by priority.
            ToggleBetweenBarcodeandGrid = 1
            F12_Pressed = True
            If CashCarryDiscount_Visible = 1 Then
                Me.Cmb_CashCarryDiscount.Focus()
            Else
                If DiscTender_Visible = 1 Then
                    Me.Txt_SpecialDiscount.Focus()
                Else
                    If Tlp_PaidByCash.Visible = True Then
                        Txt_AmountAdjustedCash.Focus()
                    Else
                        If Tlp_AmountTendered.Visible = True Then
                            Txt_AmountTendered.Focus()
                        Else
                            ' When no discount or payment field applies, focus returns to the sale
                            ' grid at its current row index.
                            SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
                        End If
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.F3 Then 'Goto Qty Textbox
            Me.Tb_TxtItemsQtyC.Focus()
        ElseIf e.KeyCode = Keys.F9 Then 'Goto Customer for Editing
            ToggleBetweenBarcodeandGrid = 1
            ' Only a ParentSaletaxM_Id_Visible value other than 0 or 1 reaches the party folio
            ' check; for example, 2 with PartyFolio_Visible at 1 focuses Txt_PartyFolio.
            If ParentSaletaxM_Id_Visible = 0 Then
                SlcMultiCombo_Customer.Focus()
            Else
                If ParentSaletaxM_Id_Visible = 1 Then
                    Txt_ParentSaletaxM_Id.Focus()
                Else
                    If PartyFolio_Visible = 1 Then
                        Txt_PartyFolio.Focus()
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.F10 Then
            Txt_CellNumber.Focus()
        End If
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim CheckDataSet As DataSet
        ' Setup runs only while the form is created; otherwise the handler returns at once.
        If Not Me.Created Then
            Exit Sub
        End If
        Dim Start_Time As DateTime = Now
        ' The login name has backslashes and single quotes doubled before it is placed in the SQL
        ' literal, so such names still match. Me.Tag supplies the voucher type id, and any
        ' returned row means the user holds the Open right.
        CheckDataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & _
        ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' With no rows, the user sees the message and the form is disposed before any setup runs.
        If CheckDataSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Dispose()
        Else
            Log(Me.Tag, "OPEN", "")
            Lbl_FormCaption.Text = Me.Text
            Cursor.Current = Cursors.WaitCursor
            ' The menu button caption mirrors whether the main menu panel is showing; the
            ' ampersand makes M its access key.
            If mdiMain.TableLayoutPanel1.Visible Then
                Cmd_ShowMenu.Text = "Hide &Menu"
            Else
                Cmd_ShowMenu.Text = "Show &Menu"
            End If
            fill_fiscalyear()
            ' A bounded flag of 1 pins the combo to the form's own fiscal year and locks it;
            ' otherwise it shows the global default and stays editable. The company combo below
            ' follows the same rule.
            If FiscalYear_Bounded = 1 Then
                ShowComboText(Cmb_FiscalYear, FiscalYear_id)
                Cmb_FiscalYear.Enabled = False
            Else
                ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
            End If
            fill_Companies()
            If Company_Bounded = 1 Then
                ShowComboText(Cmb_Company, Company_Id)
                Cmb_Company.Enabled = False
            Else
                ShowComboText(Cmb_Company, Global_CompanyId)
            End If
            ' Setup_VoucherType runs before the EntryTab_Visible and TouchScreen_Visible flags are
            ' tested for blanking.
            Setup_VoucherType()
            If EntryTab_Visible = 1 Then
                Call Blank_All()
            End If
            If TouchScreen_Visible = 1 Then
                Call Blank_All_Touch()
            End If
            Move_First.Visible = False
            Move_Last.Visible = False
            Move_Next.Visible = False
            Move_Previous.Visible = False
            Tb_Refresh_Click(sender, e)
            If AutoCascadeWindow = 1 Then
                mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
            Else
                Me.Left = 0
                Me.Top = 0
                ' Subtracting 7 from each dimension keeps the form inside the MDI parent's display
                ' area when cascading is off.
                Me.Width = mdiMain.DisplayRectangle.Width - 7
                Me.Height = mdiMain.DisplayRectangle.Height - 7
            End If
            ToggleBetweenBarcodeandGrid = 1
            Txt_VoucherIdFrom.Text = ""
            Txt_VoucherIdTo.Text = ""
            Grd_Results.DataSource = Nothing
            Grd_Results.DataMember = Nothing
            Dt_From.Value = Today
            Dt_From.Checked = True
            ' Today plus one day minus one second is 23:59:59 today, so the default search range
            ' covers the whole current day.
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Dt_To.Checked = True
            CreateCheckBoxCol(Grd_Results, "Selected", True)
            ' A nonzero DefaultTransactionToOpen_Id loads that transaction, then resets to 0 so
            ' the request is used only once.
            If DefaultTransactionToOpen_Id <> 0 Then
                Fill_All(DefaultTransactionToOpen_Id, 0, 0, 0, "")
                DefaultTransactionToOpen_Id = 0
            End If
            Call Locate_Objects()
            Call dispose_ROPanel()
            Call Load_ObjectFont()
            ' In save-direct mode the label is hidden and the grid moves up under the detail
            ' toolbar, filling the parent's height less the toolbar and a 20-pixel margin.
            If SaveDirect_Id = 1 Then
                ULabelX1.Visible = False
                Grd_SaleTax.Top = Tb_AddDeleteEditD.Top + Tb_AddDeleteEditD.Height + 10
                Grd_SaleTax.Height = Grd_SaleTax.Parent.Height - Tb_AddDeleteEditD.Height - 20
            End If
            Dim End_Time As DateTime = Now
            ' This reads the Import from Excel right for the current user and this module, using
            ' CurrentUser_Id instead of the name lookup.
            CheckDataSet = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & _
                    Me.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Import from Excel'", "rights_detail")
            ' Each pass tests Rows(0), so the button shows only when the first row's value is 1;
            ' with no rows, its visibility is left as it was.
            For i = 0 To CheckDataSet.Tables(0).Rows.Count - 1
                If CheckDataSet.Tables(0).Rows(0).Item(0) = 1 Then
                    Tb_ImportFromExcel.Visible = True
                Else
                    Tb_ImportFromExcel.Visible = False
                End If
            Next
            ' The courier's cheque/charges import reads a workbook too: shown by the same right.
            Tb_ImportTransportChqAdjfromExcel.Visible = Tb_ImportFromExcel.Visible
        End If
    End Sub
End Class

' Runs the entry life of a sale-tax invoice screen. Add_saletax checks the user's Add right,
' blanks the form, reserves the header id, display number and folio, and unlocks the screen.
' save_saletax then writes what is on screen to MySQL: one name/value array for the saletax_m
' header, one array per grid row for saletax_d, each turned into a parameterised insert or update
' by Save_Fields. AddorEdit ties the calls together: a save runs only while it is "Add" or "Edit",
' and a direct save (LockAfterSave False) sets it to "Edit" so later saves amend the same header.
' After the lines are written, deleted lines are removed, item balances, ledger and stock postings
' and the wastage voucher are rebuilt, and a locking save reloads the invoice and shows it
' read-only through SetRecordStatus.
Imports MySql.Data.MySqlClient

' Members this screen calls and no piece of the class held: the record lock, the invoice add and
' save, item entry by barcode, and the small handlers that Blank_All and Update_net attach.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Record status"
    ''' <summary>
    ''' "lock" shows a saved invoice read-only (ULabelX1 covers the header panel) with the record
    ''' buttons; "unlock" opens it for entry with Save and Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Only the strings "lock" and "unlock" do anything; any other Status leaves every control
        ' as it is. In this file, Add_saletax passes "unlock" when a new entry opens and
        ' save_saletax passes "lock" after a locking save has reloaded the invoice.
        Select Case Status
            Case "lock"
                ' In the locked state the year and company pickers are enabled again only when the
                ' form is not bound to one of them (the matching _Bounded flag is 0). The "unlock"
                ' branch disables both whatever the flags are, so the year and company cannot
                ' change while an invoice is being entered, which matters because the id, display
                ' number and folio were all drawn for that year and company.
                If FiscalYear_Bounded = 0 Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = 0 Then Cmb_Company.Enabled = True
                ' Both states lock the display number box, so the number always comes from
                ' NextDisplayId and is never typed.
                Common.LockTextbox(Txt_DisplayId)
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True
                ' Revert, Save and the line toolbar show only when unlocked, and the record
                ' buttons only when locked, so exactly one set of actions is offered at a time.
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_AddDeleteEditD.Visible = False
                ' The navigation bar is shown only when NavigationBar_Visible is 1; IIf returns an
                ' Object that is converted to Boolean for Visible.
                Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
                ' ULabelX1 takes the size, position and parent of Flp_Master and is brought to the
                ' front, so it lies over the header fields and takes their clicks; its text is
                ' cleared so the cover stays blank.
                ULabelX1.Visible = True
                ULabelX1.Size = Flp_Master.Size
                ULabelX1.Location = Flp_Master.Location
                ULabelX1.Parent = Flp_Master.Parent
                ULabelX1.Text = ""
                ULabelX1.BringToFront()
            Case "unlock"
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Common.LockTextbox(Txt_DisplayId)
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_AddDeleteEditD.Visible = True
                Tb_Navigation.Visible = False
                ' Hiding the cover hands the header fields back to the user for entry.
                ULabelX1.Visible = False
                ' Pictures and tags belong to a saved invoice; Fill_All shows them again.
                Panel_Pics.Visible = False
                Panel_AssetTags.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Removes any read-only overlay named ROPanel from the entry tab.
    ''' </summary>
    Private Sub dispose_ROPanel()
        ' Disposing a control takes it out of Tab_Entry.Controls, which would disturb the running
        ' For Each. So after each disposal the loop exits and the method calls itself to scan the
        ' changed collection from the start. The recursion ends on the first scan that finds no
        ' name containing "ROPanel"; when no such control exists, nothing happens.
        For Each ctrl As Control In Tab_Entry.Controls
            If InStr(ctrl.Name, "ROPanel") > 0 Then
                ctrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes a line editor left embedded in Panel1 (Add_saletaxd names it Frm_Child).
    ''' </summary>
    Private Sub dispose_ChildForm()
        ' This uses the same restart pattern as dispose_ROPanel. After disposing a control named
        ' exactly Frm_Child, the scan exits and starts again, until Panel1 holds no such control.
        For Each ctrl As Control In Panel1.Controls
            If ctrl.Name = "Frm_Child" Then
                ctrl.Dispose()
                dispose_ChildForm()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' sender is typed Object, so .Controls is resolved at run time; the caller in this file passes
    ''' Panel1. A control matches when "Holder" appears anywhere in its name, because InStr returns
    ''' 0 only when the text is absent.
    ''' </summary>
    Private Sub Dispose_Holder(ByVal sender As Object)
        For Each ctl As Control In sender.Controls
            If InStr(ctl.Name, "Holder") > 0 Then
                ctl.Dispose()
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of two open forms is taken as this form plus one other. Only then are the MDI
        ' left padding of 230 pixels and the side panel put back before this form goes away.
        If My.Application.OpenForms.Count = 2 Then
            Dim pad As New Padding
            pad.Left = 230
            mdiMain.Padding = pad
            mdiMain.Panel1.Visible = True
        End If
        ' The close is logged against the voucher type held in Tag, so Tag must hold a number for
        ' CInt to succeed.
        Log(CInt(Me.Tag), "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The branch is chosen by whether TableLayoutPanel1 is visible. Each branch sets the
        ' padding, the button caption and Panel1 together, so a padding of 230 goes with the panel
        ' shown and 0 with it hidden. The & in each caption makes M the access key.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            Dim mypading As Padding
            mypading.Left = 0
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub
#End Region

#Region "Add and save"
    ''' <summary>
    ''' Starts a new invoice under the 'Add' right: blank screen, next id and number, unlocked.
    ''' With direct save on, the header is written at once so lines can be saved one by one.
    ''' </summary>
    Private Sub Add_saletax()
        ' The query returns one row for each Add right the logged-in user holds on this voucher
        ' type, and an empty result is what denies access; ifnull changes only the value, not the
        ' row count. The user name is escaped with MySqlHelper.EscapeString before it is joined
        ' into the text, and the voucher type comes from Tag.
        Dim rs_rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                    "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights")
        If rs_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' With no year or company chosen, the add stops without a message, because the next id,
        ' display number and folio all depend on those two selections.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub

        ' The order matters: the fields are blanked, any read-only cover is dropped, the entry is
        ' opened, and only then is AddorEdit set. AddorEdit must be set before the direct save
        ' below, because save_saletax returns at once unless it is Add or Edit.
        Call Blank_All()
        dispose_ROPanel()
        Call SetRecordStatus("unlock")
        AddorEdit = "Add"
        ' Txt_Id reserves the header key for this invoice. save_saletax reuses it and draws a new
        ' one only when this box reads 0.
        Txt_Id.Text = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
        Txt_DisplayId.Text = NextDisplayId()
        ' The folio is drawn for the date and representative on screen at this moment; changing
        ' them later does not redraw it in this file.
        NextAvailableInvoiceFolio()
        Log(Me.Tag, "ADD", "")

        ' With direct save on, the header is written now with no lines and the entry stays open.
        ' That call switches AddorEdit to Edit and creates the saletax_m row, so each later save
        ' finds HeaderExists True and updates this header instead of inserting it.
        If SaveDirect_Id = 1 Then
            save_saletax(False, False, Nothing)
        End If
        ' The cursor is placed in the customer box only when that box is shown, since Focus on a
        ' hidden control has no effect.
        If SlcMultiCombo_Customer.Visible Then SlcMultiCombo_Customer.Focus()
    End Sub

    ''' <summary>
    ''' Next number of this voucher type in the selected year and company (and letterhead, when
    ''' numbering follows the letterhead).
    ''' </summary>
    Private Function NextDisplayId() As Long
        ' The filter limits numbering to this voucher type in the chosen year and company. CLng on
        ' the selected values and on Tag places plain numbers into the SQL text, and
        ' Common.NextAvailableID gives the next Display_Id within that filter.
        Dim Where As String = "where fiscalyear_id=" & CLng(Cmb_FiscalYear.SelectedValue) & " and companies_id=" & CLng(Cmb_Company.SelectedValue) & " and vouchertype_id=(" & CLng(Me.Tag) & ")"
        ' When letterhead numbering applies, the filter also gains the letterhead. Mid(Where, 7)
        ' drops the leading "where " of six characters, so "where fiscalyear_id=3 and ..." becomes
        ' "where letterhead_id=2 and fiscalyear_id=3 and ...", where 3 and 2 are sample ids.
        If CBool(LetterHead_visible) And LetterHeadEnabled <> 0 And IsNumeric(Cmb_LetterHead.SelectedValue) Then
            Where = "where letterhead_id=" & CLng(Cmb_LetterHead.SelectedValue) & " and " & Mid(Where, 7)
        End If
        Return Common.NextAvailableID("saletax_m", "Display_Id", Where)
    End Function

    ''' <summary>
    ''' Next folio of this voucher type for the invoice day (and the representative, when shown).
    ''' </summary>
    Private Sub NextAvailableInvoiceFolio()
        ' Folios are kept only when the folio box is shown; otherwise Txt_Folio keeps what it
        ' holds.
        If Folio_Visible <> 1 Then Exit Sub
        ' Year and company must be numeric because both are query parameters; with either missing,
        ' the folio is left unchanged.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Inv_Folio is stored as text, so it is cast to unsigned before max, and ifnull makes the
        ' first invoice of the day 1. Example: folios "3" and "7" on that date give 8. Applying
        ' date() to both sides compares the day only, so the time of day does not split the count.
        Dim cmd As New MySqlCommand("select ifnull(max(cast(Inv_Folio as unsigned)),0)+1 from saletax_m where vouchertype_id=@vt and fiscalyear_id=@fy and companies_id=@co and date(dated)=date(@dt)" & _
                                    IIf(Rep_Visible = 1 And IsNumeric(Cmb_Representative.SelectedValue), " and rep_id=@rep", ""), conn)
        cmd.Parameters.AddWithValue("@vt", CLng(Me.Tag))
        cmd.Parameters.AddWithValue("@fy", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@co", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@dt", Dt_SaleTax.Value)
        ' @rep is always supplied; when the filter above is left out, the SQL text has no @rep and
        ' the parameter goes unused.
        cmd.Parameters.AddWithValue("@rep", Cmb_Representative.SelectedValue)
        ' The query runs on the shared connection conn, which must already be open; the scalar
        ' result is turned into text for the box.
        Txt_Folio.Text = Convert.ToString(cmd.ExecuteScalar())
    End Sub

    ''' <summary>
    ''' Writes one row: an insert when KeyValue is Nothing, else an update of the row whose
    ''' KeyColumn equals KeyValue. Fields holds names in (0, i) and values in (1, i).
    ''' </summary>
    Private Function Save_Fields(ByVal Table As String, ByVal Fields(,) As Object, ByVal Count As Integer, ByVal KeyColumn As String, ByVal KeyValue As Object) As Long
        ' All values go in as parameters @p0, @p1 and onward, in field order. Only the table and
        ' column names are joined into the SQL text, so callers pass fixed names from code.
        Dim cmd As New MySqlCommand("", conn)
        Dim cols As String = ""
        Dim vals As String = ""
        Dim sets As String = ""
        For i As Integer = 0 To Count - 1
            Dim v As Object = Fields(1, i)
            ' A missing value becomes 0 rather than NULL, so every column written here gets a
            ' value. Example: an unselected combo whose SelectedValue is Nothing is stored as 0.
            If v Is Nothing OrElse IsDBNull(v) Then v = 0
            cmd.Parameters.AddWithValue("@p" & i, v)
            ' Each pass extends three lists at once: cols and vals for an insert, and sets for an
            ' update. The IIf adds a comma before every entry except the first. Example: fields a
            ' and b give "a,b", "@p0,@p1" and "a=@p0,b=@p1".
            cols &= IIf(cols = "", "", ",") & Fields(0, i)
            vals &= IIf(vals = "", "", ",") & "@p" & i
            sets &= IIf(sets = "", "", ",") & Fields(0, i) & "=@p" & i
        Next
        ' KeyColumn is used only for an update, and an insert passes an empty name. The update
        ' sets only the listed columns, so a column left out of Fields keeps its stored value.
        If KeyValue Is Nothing Then
            cmd.CommandText = "insert into " & Table & " (" & cols & ") values (" & vals & ")"
        Else
            cmd.CommandText = "update " & Table & " set " & sets & " where " & KeyColumn & "=@key"
            cmd.Parameters.AddWithValue("@key", KeyValue)
        End If
        cmd.ExecuteNonQuery()
        Return cmd.LastInsertedId
    End Function

    ''' <summary>
    ''' Saves the invoice on screen: the header into saletax_m (insert when new, update when it
    ''' exists), each line of Grd_SaleTax into saletax_d by its Edit_Status, then the ledger and
    ''' stock postings this voucher type makes. LockAfterSave closes the entry (Save button);
    ''' direct saves from the line editor keep it open. SaveLines False writes the header only.
    ''' </summary>
    Public Sub save_saletax(ByVal LockAfterSave As Boolean, ByVal SaveLines As Boolean, ByVal e As System.EventArgs)
        ' A blank AddorEdit means no entry is open, as after a locking save has cleared it, so
        ' such a call writes nothing.
        If AddorEdit <> "Add" And AddorEdit <> "Edit" Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' When the party box is shown, a customer id of 0 (nothing chosen) blocks the save, and
        ' the message uses the party label's caption.
        If Party_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            MsgBox("Please select the proper " & Lbl_PartyName.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' DateDiff counts whole days from the invoice date to now. Example: with 3 days allowed,
        ' an invoice dated 5 days back gives 5 > 3 and is refused. The check applies only when
        ' BackDateEntry_Allowed is 1.
        If DateDiff(DateInterval.Day, Dt_SaleTax.Value, Now()) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The item-count and zero-value checks run only for a locking save, so direct saves from
        ' the line editor may write a header with no lines or a zero total.
        If LockAfterSave Then
            Dim LineCount As Integer = 0
            For Each Row As DataGridViewRow In Grd_SaleTax.Rows
                ' Only visible rows are counted, so rows hidden in the grid do not make an empty
                ' invoice count as having items.
                If Row.Visible Then LineCount += 1
            Next
            If InvoiceWithNoItemCannotSave_Enabled = 1 And LineCount = 0 Then
                MsgBox("An invoice without items cannot be saved.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' GrandTotal is read from its text box, so the check sees the figure last shown on
            ' screen.
            If ZeroValueInvoiceCannotSave_Enabled = 1 And Common.MyConvertToDecimal(Txt_GrandTotal.Text) = 0 Then
                MsgBox("An invoice of zero value cannot be saved.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' A zero id means no id was reserved, so one is drawn now and shown in Txt_Id; this keeps
        ' the box and the stored row in step for the reload at the end.
        Dim saletaxm_id As Long = Common.MyConvertToDecimal(Txt_Id.Text)
        If saletaxm_id = 0 Then
            saletaxm_id = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
            Txt_Id.Text = saletaxm_id
        End If
        ' Whether the header row already exists, not AddorEdit, decides between insert and update.
        ' After a direct save the row exists even though the entry began as Add.
        Dim HeaderExists As Boolean = Common.MyDataSet("select saletaxm_id from saletax_m where saletaxm_id=" & saletaxm_id, "saletax_m").Tables(0).Rows.Count > 0

        ' AddorEdit_Preserved keeps the mode as it stood when this save began, for the
        ' edited-counter test after the header write; AddorEdit itself is changed at the end of
        ' this method.
        AddorEdit_Preserved = AddorEdit

        ' This picks the sign for the spread freight. Freight account 1 negates the freight when
        ' QtyPositve is 0, and account 2 negates it when QtyPositve is 1. Any other account value
        ' leaves the sign blank, which counts as positive at Freight_Rationalized.
        Dim n_Qty_Minus_Or_Plus As String = ""
        ' Example: freight account 1 with QtyPositve 0 gives "-", so each line's spread freight is
        ' stored negative; account 2 with QtyPositve 0 gives "+".
        If Cmb_FreightAccount.SelectedValue = 1 Then
            Select Case QtyPositve
                Case 0
                    n_Qty_Minus_Or_Plus = "-"
                Case 1
                    n_Qty_Minus_Or_Plus = "+"
            End Select
        ElseIf Cmb_FreightAccount.SelectedValue = 2 Then
            Select Case QtyPositve
                Case 0
                    n_Qty_Minus_Or_Plus = "+"
                Case 1
                    n_Qty_Minus_Or_Plus = "-"
            End Select
        End If

        ' Each check overwrites the last one, so the highest checked option wins. With none
        ' checked, the value stays 0.
        Dim option_selected As Integer = 0
        If Opt_PercentToAdd0.Checked = True Then option_selected = 0
        If Opt_PercentToAdd1.Checked = True Then option_selected = 1
        If Opt_PercentToAdd2.Checked = True Then option_selected = 2
        If Opt_PercentToAdd3.Checked = True Then option_selected = 3
        If Opt_PercentToAdd4.Checked = True Then option_selected = 4
        If Opt_PercentToAdd5.Checked = True Then option_selected = 5
        If Opt_PercentToAdd6.Checked = True Then option_selected = 6
        If Opt_PercentToAdd7.Checked = True Then option_selected = 7
        Dim display_id As Long
        ' An existing header keeps the number on screen. A new header draws its number now, just
        ' before the insert, and shows it, so a number shown since Add can change if another
        ' invoice took it in between.
        If HeaderExists Then
            display_id = Common.MyConvertToDecimal(Txt_DisplayId.Text)
        Else
            display_id = NextDisplayId()
            Txt_DisplayId.Text = display_id
        End If



        'Master
        Dim cntMaster As Object

        ' can only grow the last dimension, so the pairs grow along the column index. cntMaster
        ' always equals the number of pairs filled.
        Dim Trans_Master(,) As Object = New String(,) {}

        ' Each field below follows the same four steps: grow the array by one column, write the
        ' name in row 0, write the value in row 1, and advance cntMaster. Save_Fields writes
        ' exactly these names, so a new header column needs all four lines.
        cntMaster = 0
        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_id"
        ' below stores the same id, and the postings are keyed by it.
        Trans_Master(1, cntMaster) = saletaxm_id
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "vouchertype_id"
        ' Tag holds the voucher type id that the display number and folio queries also filter on.
        Trans_Master(1, cntMaster) = Me.Tag
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "letterhead_id"
        Trans_Master(1, cntMaster) = Cmb_LetterHead.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Inv_Folio"
        ' The folio is stored as text, just as the folio query reads it back with a cast to
        ' unsigned.
        Trans_Master(1, cntMaster) = Convert.ToString(Txt_Folio.Text)
        cntMaster = cntMaster + 1



        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "display_id"
        ' display_id was settled above: the number on screen for an existing header, and a freshly
        ' drawn one for a new header.
        Trans_Master(1, cntMaster) = display_id
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "dated"
        ' Dates are passed through Common.MySqlDateTime before they become parameters; the same
        ' call is used for every date field of the header.
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_SaleTax.Value)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ref_no"
        ' Apostrophes are turned into backticks before escaping, so this text is stored without
        ' apostrophes. Folio and cell number skip this step and keep theirs, escaped.
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Ref.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery_Date"
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_Delivery.Value)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery_Validity"
        ' Numeric text boxes go through MyConvertToDecimal, the same conversion the party check
        ' relies on to read 0 when nothing is entered.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_DeliveryValidity.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PO_Date"
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_PO.Value)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PO_No"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_PO.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Customer_id"
        ' The customer id is stored as a decimal and is 0 when nothing is chosen; only the party
        ' check above refuses that, and only while the party box is shown.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)

        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "remarks"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Remarks.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "companies_id"
        ' Year and company come from the combos already checked numeric at the start of the
        ' method.
        Trans_Master(1, cntMaster) = Cmb_Company.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "fiscalyear_id"
        Trans_Master(1, cntMaster) = Cmb_FiscalYear.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PaymentTerm_Id"
        Trans_Master(1, cntMaster) = Cmb_PaymentTerms.SelectedValue
        cntMaster = cntMaster + 1


        'new fields

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Vehicle"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Vehicle.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "m_rate"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_M_Rate.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText1"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText1.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText2"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText2.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText3"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText3.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText4"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText4.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText5"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText5.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText6"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText6.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText7"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText7.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText8"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText8.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText9"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText9.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText10"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_OpenText10.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Freight"
        ' Freight is stored as entered and unsigned; the signed per-line share is written later as
        ' Freight_Rationalized.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_FreightCharges.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "freightpaidby_Id"
        ' The freight payer stored here is the same combo whose value 1 or 2 picked the freight
        ' sign above.
        Trans_Master(1, cntMaster) = Cmb_FreightAccount.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "middleman_id"
        Trans_Master(1, cntMaster) = Cmb_Middleman.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rep_id"
        Trans_Master(1, cntMaster) = Cmb_Representative.SelectedValue
        cntMaster = cntMaster + 1

        ' Middleman, representative, currency and payment-term values go in straight from
        ' SelectedValue; when one is Nothing, Save_Fields stores 0.
        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "currency_Id"
        Trans_Master(1, cntMaster) = Cmb_Currency.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ExchangeRate"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ExchangeRate.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ExchangeRate_CurrId"
        Trans_Master(1, cntMaster) = Cmb_CurrExchangeRate.SelectedValue
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_tendered"
        ' Cash, discount, cheque and card amounts are negated when QtyPositve is 0 and kept as
        ' entered when it is 1.
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountTendered.Text)), Common.MyConvertToDecimal(Txt_AmountTendered.Text))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_adjusted"
        ' Example: 500 adjusted in cash is stored as -500 when QtyPositve is 0 and 500 when it is
        ' 1.
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedCash.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedCash.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "disc_tendered"
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_SpecialDiscount.Text)), Common.MyConvertToDecimal(Txt_SpecialDiscount.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "disc2_tendered"
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text)), Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "serviceCharges"
        ' Service charges and the total after them are stored unsigned, unlike the payment amounts
        ' above.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ServiceCharges.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAfter_ServiceCharges"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterServiceCharges.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_name"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Name.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_cellno"
        Trans_Master(1, cntMaster) = Convert.ToString(Txt_CellNumber.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Prev_Balance"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_PreviousBal.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCoa_Id"
        ' A missing selection is stored as 0, so the column always gets a value.
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksCash.SelectedValue Is Nothing, 0, Cmb_BooksCash.SelectedValue)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "FreightRebate"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_FreightRebate.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ref_date"
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_RefDate.Value)
        cntMaster = cntMaster + 1

        Dim cntA As String = ""

        ' A comma in the setting marks a list of voucher types, and only the first entry is
        ' stored. Example: "5,7" stores 5. A single value is stored as it stands. Either way it
        If InStr(Against_VoucherTypeId, ",") <> 0 Then
            cntA = Against_VoucherTypeId
            Dim array() As String = cntA.Split(",")

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Against_VoucherTypeId"
            ' Split on "," keeps the first entry as text, and Save_Fields passes that text
            ' unchanged as a parameter.
            Trans_Master(1, cntMaster) = array(0)
            cntMaster = cntMaster + 1
        Else
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Against_VoucherTypeId"
            Trans_Master(1, cntMaster) = Against_VoucherTypeId
            cntMaster = cntMaster + 1
        End If

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Against_mId"
        ' The against-voucher id is 0 when no voucher is chosen in the selector.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Owner_Id"
        ' The owner is rewritten to the current user on every save, including updates of an
        ' existing header.
        Trans_Master(1, cntMaster) = Common.CurrentUser_Id
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Delivery.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Validity"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Validity.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "BankCoa_Id"
        ' Bank and card account ids follow the same rule as the cash account: no selection is
        ' stored as 0.
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksChq.SelectedValue Is Nothing, 0, Cmb_BooksChq.SelectedValue)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_Detail"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_ChqDetail.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_dated"
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_ChqDated.Value)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_dated"
        Trans_Master(1, cntMaster) = Common.MySqlDateTime(Dt_CashDated.Value)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_adjusted"
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedChq.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedChq.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CreditCardCoa_Id"
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksCreditCard.SelectedValue Is Nothing, 0, Cmb_BooksCreditCard.SelectedValue)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CardType_Id"
        ' This stores the list position, not a value, so no selection gives -1.
        Trans_Master(1, cntMaster) = Cmb_CreditCardType.SelectedIndex
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "creditcard_adjusted"
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "card_detail"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_CreditCardNo.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cardApproval_detail"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_CreditCardApprovalNo.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_Address"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Address.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_Email"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Email.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ContraCoa_Id"
        ' The contra account and both cash-carry discount ids go through MyConvertToDecimal, so a
        ' blank selection is stored as 0.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_ContraAcc.MyId)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCarryDiscount_Id"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue)

        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCarryDiscount2_Id"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "driver_id"
        ' The driver id goes in as SelectedValue; Nothing becomes 0 in Save_Fields.
        Trans_Master(1, cntMaster) = Cmb_Driver.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "tag_id"
        ' A non-numeric selection is stored as 0.
        Trans_Master(1, cntMaster) = IIf(IsNumeric(Cmb_Tag.SelectedValue), Cmb_Tag.SelectedValue, 0)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rtf1"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Rtf1.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rtf2"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_Rtf2.Text, "'", "`"))
        cntMaster = cntMaster + 1


        'new controls added
        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalWeight"
        ' Total weight is also the divisor for the weight-based spread of transport charges in the
        ' line loop.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalWeight.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_total"
        ' This field's sign runs the other way from the other signed fields here. It stays
        ' positive when QtyPositve is 0 and is negated when it is 1. Only the first tax is taken
        ' off. Example: after-freight 1,150 and tax 150 store 1,000 for QtyPositve 0, and -1,000
        ' for 1.
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) - Common.MyConvertToDecimal(Txt_TotalTax.Text)), (0 - (Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) - Common.MyConvertToDecimal(Txt_TotalTax.Text))))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_TaxTotal"
        ' This follows the same reversed sign rule as saletaxm_total. It adds both taxes and the
        ' withholding. Example: 150 + 20 + 10 stores 180 for QtyPositve 0, and -180 for 1.
        Trans_Master(1, cntMaster) = IIf(QtyPositve = 0, (Common.MyConvertToDecimal(Txt_TotalTax.Text) + Common.MyConvertToDecimal(Txt_TotalTax2.Text) + Common.MyConvertToDecimal(Txt_TotalWht.Text)), (0 - (Common.MyConvertToDecimal(Txt_TotalTax.Text) + Common.MyConvertToDecimal(Txt_TotalTax2.Text) + Common.MyConvertToDecimal(Txt_TotalWht.Text))))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAsPerMin"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAsPerMin.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAsPerMRP"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAsPerMRP.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Saving"
        ' Hidden sections store 0 here, so leftover text in hidden boxes is not saved.
        Trans_Master(1, cntMaster) = IIf(SavingColumn_Visible = 0, 0, Common.MyConvertToDecimal(Txt_Saving.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubTotalBeforeDisc"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubTotalBeforeDisc.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "QtyPositve"
        ' QtyPositve and StkLedgerEffect are stored with the header, so the sign rule used for
        ' this invoice's amounts is kept with it.
        Trans_Master(1, cntMaster) = QtyPositve
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "StkLedgerEffect"
        Trans_Master(1, cntMaster) = StkLedgerEffect
        cntMaster = cntMaster + 1

        ' Both branches write the same column names in the same order, with values in one and
        ' zeros in the other. A flag other than 0 or 1 leaves all these columns out of the header.
        If RateColumnVisible = 1 Then

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTradeOffer"
            ' The totals in this branch are stored as entered and unsigned, including TotalTax,
            ' which saletaxm_total above used in a signed difference.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTradeOffer.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDistDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDistDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalSoleDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalSoleDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc2"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDisc2.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "SubTotalBeforeTax"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubTotalBeforeTax.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTax.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax2"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTax2.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalWht1"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalWht.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            ' GrandTotal is stored unsigned; the line loop below also divides by it when spreading
            ' freight and discounts.
            Trans_Master(0, cntMaster) = "GrandTotal"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_GrandTotal.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterFreight"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ValueAddition"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ValueAddition.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "AmountAfterValueAddion"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_AmountAfterValueAddion.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterSpecialDiscount"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterSpecialDiscount.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPreviousBal"
            ' This is 0 when the previous-balance section is hidden.
            Trans_Master(1, cntMaster) = IIf(PreviousBalance_Visible = 0, 0, Common.MyConvertToDecimal(Txt_TotalAfterPreviousBal.Text))
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ChangeReturn"
            ' This is 0 when cash tender is hidden.
            Trans_Master(1, cntMaster) = IIf(CashTender_Visible = 0, 0, Common.MyConvertToDecimal(Txt_ChangeReturn.Text))
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPaid"
            ' This is 0 only when all three payment sections, cash, cheque and card, are hidden.
            Trans_Master(1, cntMaster) = IIf(CashAdj_Visible = 0 And ChqAdj_Visible = 0 And CreditCardAdj_Visible = 0, 0, Common.MyConvertToDecimal(Txt_TotalAfterPaid.Text))
            cntMaster = cntMaster + 1
        ElseIf RateColumnVisible = 0 Then

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTradeOffer"
            ' With the rate columns hidden, every total in this branch is stored as 0, so an
            ' update also wipes totals saved earlier with the columns shown.
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDistDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalSoleDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc2"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "SubTotalBeforeTax"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax2"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalWht1"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "GrandTotal"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterFreight"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ValueAddition"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "AmountAfterValueAddion"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterSpecialDiscount"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPreviousBal"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ChangeReturn"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPaid"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

        End If

        ' Optional header columns are added only when their section is visible. This is safe
        ' because the header's names and values come from one array.
        If transporter_visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Transporter_Id"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_Transporter.MyId)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Transportation_Charges"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TransportCharges.Text)
            cntMaster = cntMaster + 1
        End If

        If Carry_Visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Carrier_Id"
            ' The carrier id follows the same rule as the transporter: a decimal from the
            ' selector, 0 when nothing is chosen.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_CarryWala.MyId)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Total_Carry"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalCarry.Text)
            cntMaster = cntMaster + 1
        End If
        If Zakat_Visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Total_Zakat"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalZakat.Text)
            cntMaster = cntMaster + 1
        End If

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CustJob_Id"
        ' The id from the selector goes in as it stands, without MyConvertToDecimal.
        Trans_Master(1, cntMaster) = SlcMultiCombo_CustJob.MyId
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpId"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubListEmpId.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpName"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_SubListEmpName.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpDetail"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_SubListEmpDetail.Text, "'", "`"))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ParentSaletaxM_Id"
        ' A parent invoice id of 0 is stored when none is set.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ParentSaletaxM_Id.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PartyFolio"
        Trans_Master(1, cntMaster) = Convert.ToString(Replace(Txt_PartyFolio.Text, "'", "`"))
        cntMaster = cntMaster + 1


        ' IIf picks the key: the id for an existing header, which gives an update, or Nothing for
        ' a new one, which gives an insert. VB's IIf evaluates both of its branches, which here
        ' are only plain values.
        Save_Fields("saletax_m", Trans_Master, cntMaster, "saletaxm_id", IIf(HeaderExists, saletaxm_id, Nothing))
        ' The edited counter rises only on a locking save of an invoice that was opened for Edit.
        ' Direct saves during entry and the first save of a new invoice leave it alone, and ifnull
        ' makes a NULL count start from 0.
        If HeaderExists And AddorEdit_Preserved = "Edit" And LockAfterSave Then
            Dim EditCmd As New MySqlCommand("update saletax_m set edited=ifnull(edited,0)+1 where saletaxm_id=@id", conn)
            EditCmd.Parameters.AddWithValue("@id", saletaxm_id)
            EditCmd.ExecuteNonQuery()
        End If
        ' Erase releases the header array; the lines use their own array, Trans2_Master.
        Erase Trans_Master

        ' The log text joins the customer text, the display number and the invoice date; AMENDED
        ' marks an update and APPENDED an insert.
        Common.Log(Tag, IIf(HeaderExists, "AMENDED", "APPENDED"), SlcMultiCombo_Customer.MyText & " [INV #." & display_id & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        Dim cnt As Object
        Dim Trans2_Master(,) As Object
        ' Deleted_Ids collects the saved line ids removed on screen, and Items_Touched collects
        ' each distinct item on any row, so both can be handled after every line is written.
        Dim Deleted_Ids As New List(Of Long)
        Dim Items_Touched As New List(Of Long)
        cnt = 0
        ' With sizes and colours shown, Fill_Detail marks every stored line Inserted and the
        ' size/colour dialog drops an item's rows to add them again: the stored lines are rewritten.
        If HeaderExists And SaveLines And Size_Visible = 1 And color_visible = 1 Then
            ' Only lines of this header are removed, and nothing from this save has been written
            ' yet, so the loop below writes the full set of lines again.
            Dim ClearCmd As New MySqlCommand("delete from saletax_d where saletaxm_id=@m", conn)
            ClearCmd.Parameters.AddWithValue("@m", saletaxm_id)
            ClearCmd.ExecuteNonQuery()
        End If

        ' Rows are taken in grid order, and r also sets the 1-based seq_id of each line.
        For r = 0 To Grd_SaleTax.Rows.Count - 1
            ' With SaveLines False the loop body never runs, so no line is written, deleted or
            ' rebalanced; only the header and the postings below are refreshed.
            If Not SaveLines Then Exit For
            cnt = 0
            ' Each grid row rebuilds Trans2_Master from index 0, overwriting the previous row's
            ' it carries the last row's names. Every row must therefore add the same columns in
            ' the same order. The conditional blocks below meet this rule only because they test
            ' form-level flags, which are the same for every row, and never test the row's own
            ' cells.

            With Grd_SaleTax.Rows(r)


                ' The array's first dimension runs 0 to 2, but Save_Fields reads only rows 0 and
                ' 1, the names and the values.
                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "saletaxm_id"
                ' Every line carries the header id settled above, which is also the id the deletes
                ' below match on.
                Trans2_Master(1, cnt) = saletaxm_id
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "TempSaletaxD_Id"
                ' Temp Trans # is stored as TempSaletaxD_Id and is kept apart from the real line
                ' id held in Trans #.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Temp Trans #").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "grouptag_itemid"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("grouptag_itemid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "grouptag"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells("Group").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "TaxMethod_Id"
                ' The tax method id is stored as text taken from its hidden cell.
                Trans2_Master(1, cnt) = Convert.ToString(.Cells("TaxMethod_Id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "locationD_id"
                ' Both locations come from the voucher settings, so every line gets the same from
                ' and to location whatever the grid shows.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("From Location #").Value) = 0, LocationFromDefault_Id, .Cells("From Location #").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "locationDTo_id"
                ' A To location of 0 or blank falls back to LocationToDefault_Id, and any other
                ' cell value is stored as the grid holds it. The From location above follows the
                ' same rule with LocationFromDefault_Id.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("To Location #").Value) = 0, LocationToDefault_Id, .Cells("To Location #").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Job_SaleTaxdId"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Job_SaleTaxD_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Against_VoucherTypeId"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Against_VoucherTypeId").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Against_mId"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Against_mId").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Order_SaleTaxdId"
                ' The job, against and order links are all converted with MyConvertToDecimal, so
                ' an empty cell stores 0.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Order_SaleTaxD_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "dcd_id"
                ' The link is stored only when the voucher type is detail-linked; otherwise it is
                ' 0.
                Trans2_Master(1, cnt) = IIf(DetailLinked = 0, 0, .Cells("DC").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks"
                ' Remark, serial, attribute, quantity and barcode cells are found by caption
                ' variables, so the grid must have columns named exactly as those captions, or the
                ' lookup fails for every row.
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(LineRemark_Caption).Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks2"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(LineRemark2_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks3"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(LineRemark3_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "contract_id"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("contract_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "QtyIMEI_Id"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("QtyIMEI_Id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "item_id"
                ' The item id is taken raw from the cell; a DBNull or Nothing value becomes 0 in
                ' Save_Fields, and ItemBalanceUpdate later skips item ids of 0.
                Trans2_Master(1, cnt) = .Cells("Item #").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Serial"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(SerialNumber_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib1"
                ' Attrib1 is the one attribute stored through MySqlDateTime, as a date; Attrib2 to
                ' Attrib5 are stored as text.
                Trans2_Master(1, cnt) = Common.MySqlDateTime(.Cells(Attrib1_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib2"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(Attrib2_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib3"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(Attrib3_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib4"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(Attrib4_Caption).Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib5"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(Attrib5_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "QtyInHand"
                ' Cells are looked up by names built from captions. Example: a Qty caption of
                ' "Qty" reads the "Qty in Hand" column. A caption change moves every such lookup.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty_Caption & " in Hand").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty2"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty2_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty3"
                ' qty3 is negated when QtyPositve is 0, while qty2 and qty4 are stored unsigned.
                Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Qty3_Caption).Value)), Common.MyConvertToDecimal(.Cells(Qty3_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty4"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty4_Caption).Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                ' qty follows the same rule as qty3: it is negated when QtyPositve is 0 and kept
                ' as entered when it is 1. Example: 5 entered is stored as -5 for QtyPositve 0.
                Trans2_Master(0, cnt) = "qty"
                ' QtyPositve is 0.
                Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Qty_Caption).Value)), Common.MyConvertToDecimal(.Cells(Qty_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "unit_id"
                ' The unit, rate currency and rate unit ids are stored raw from their hidden
                ' cells, so an empty cell becomes 0.
                Trans2_Master(1, cnt) = .Cells("QtyUnit_id").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "RateCurrency_Id"
                Trans2_Master(1, cnt) = .Cells("CurrencyRate_id").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate_unitid"
                Trans2_Master(1, cnt) = .Cells("RateUnit_id(C)").Value
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DiscOnRate"
                ' The header text contains a carriage return and line feed, and it must match the
                ' grid column header exactly.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc. On " & Chr(13) & Chr(10) & DiscPrice_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DiscOnRate_unitid"
                ' A discount unit of 0 falls back to the rate unit. The conversion below uses the
                ' same fallback, so the unit and its factor stay paired.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("DiscRateUnit_id").Value) = 0, .Cells("RateUnit_id(C)").Value, .Cells("DiscRateUnit_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "discOnRate_unitequalto"
                ' The conversion factor comes from Common.UnitEqualTo for this item and the same
                ' unit that DiscOnRate_unitid stored just above.
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, IIf(Common.MyConvertToDecimal(.Cells("DiscRateUnit_id").Value) = 0, .Cells("RateUnit_id(C)").Value, .Cells("DiscRateUnit_id").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "carry"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Carry_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "carry_unitid"
                ' A carry or zakat unit of 0 falls back to the quantity unit.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("carry_unitid").Value) = 0, .Cells("QtyUnit_id").Value, .Cells("carry_unitid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "zakat"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Zakat_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "zakat_unitid"
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("zakat_unitid").Value) = 0, .Cells("QtyUnit_id").Value, .Cells("zakat_unitid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate"
                ' rate is read from the DiscPrice_Caption column and is stored whether or not the
                ' rate columns are shown, while MaxRate below is zeroed when they are hidden.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(DiscPrice_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "MaxRate"
                ' Detail lines test RateColumnVisible, while the header totals test
                ' totals can be filled or zeroed independently.
                Trans2_Master(1, cnt) = IIf(RateColumnVisible = 0, 0, Common.MyConvertToDecimal(.Cells(RetailPrice_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "tradeoffer"
                ' Trade offer and both discounts follow the QtyPositve sign rule; percentages stay
                ' unsigned.
                Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Trade Offer").Value)), Common.MyConvertToDecimal(.Cells("Trade Offer").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DistDiscount"
                ' Example: a distribution discount of 12 is stored as -12 when QtyPositve is 0 and
                ' as 12 when it is 1.
                Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Dist. Disc.").Value)), Common.MyConvertToDecimal(.Cells("Dist. Disc.").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "SoleDiscount"
                Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Sole Disc.").Value)), Common.MyConvertToDecimal(.Cells("Sole Disc.").Value))
                cnt = cnt + 1


                ' Both branches add the same column names in the same order, which keeps every
                ' row's column list identical.
                If RateColumnVisible = 1 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc.%").Value)
                    cnt = cnt + 1


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_value"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Disc. Value").Value)), Common.MyConvertToDecimal(.Cells("Disc. Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc2.%").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_value"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Disc2. Value").Value)), Common.MyConvertToDecimal(.Cells("Disc2. Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_percent"
                    ' Tax and withholding cells are found by the caption plus a fixed suffix, such
                    ' as Tax_Caption & " %" or Tax_Caption & " Value", so a caption change renames
                    ' every one of these lookups.
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Tax_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_value"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_weight"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Weight").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Weight").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_count"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Count").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Count").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Tax2_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_value"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax2_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(Tax2_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(WHT1_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_value"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(WHT1_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(WHT1_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "MinRate"
                    ' This branch runs only when RateColumnVisible is 1, so the IIf here always
                    ' takes the cell value.
                    Trans2_Master(1, cnt) = IIf(RateColumnVisible = 0, 0, Common.MyConvertToDecimal(.Cells("Min. Rate").Value))
                    cnt = cnt + 1

                ElseIf RateColumnVisible = 0 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_percent"
                    ' With the rate columns hidden, each discount, tax and withholding figure of
                    ' the line is stored as 0, so an update also clears values saved earlier.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_weight"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_count"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "MinRate"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1


                End If

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "seq_id"
                ' This is 1-based and follows the grid order.
                Trans2_Master(1, cnt) = r + 1
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "unit_equalto"
                ' unit_equalto and rate_unitequalto store the factor Common.UnitEqualTo gives for
                ' the item with its quantity unit and with its rate unit.
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate_unitequalto"
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id(C)").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "scancode"
                Trans2_Master(1, cnt) = Convert.ToString(.Cells(Barcode_Caption).Value)
                cnt = cnt + 1

                ' Type text outside the three listed values is stored as 0.
                Dim Trans_Type As Integer = 0
                ' Type text maps Normal to 1, Return to 2 and Exchange to 3.
                Select Case .Cells("Type").Value
                    Case "Normal"
                        Trans_Type = 1
                    Case "Return"
                        Trans_Type = 2
                    Case "Exchange"
                        Trans_Type = 3
                End Select

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Trans_Type"
                Trans2_Master(1, cnt) = Trans_Type
                cnt = cnt + 1

                Dim Qty_Type As Integer = 0
                ' A blank quantity type counts as Commercial; any other unknown text is stored as
                ' 0.
                Select Case .Cells("Qty. Type").Value
                    Case "Commercial", ""
                        Qty_Type = 1
                    Case "FOC"
                        Qty_Type = 2
                End Select

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Qty_Type"
                Trans2_Master(1, cnt) = Qty_Type
                cnt = cnt + 1

                ' These flags are form-level, so either every row adds these columns or none does.
                If color_visible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "color_id"
                    ' Colour and size ids go in raw from their cells, and an empty cell becomes 0
                    ' in Save_Fields.
                    Trans2_Master(1, cnt) = .Cells("color_id").Value
                    cnt = cnt + 1
                End If

                If Size_Visible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "size_id"
                    Trans2_Master(1, cnt) = .Cells("size_id").Value
                    cnt = cnt + 1
                End If


                ' This spreads both special discounts over the lines by each line's share of
                ' GrandTotal. The block runs when TotalAfterFreight is above 0 and GrandTotal is
                ' not 0, as it divides by GrandTotal. Example: amount 200 of grand total 1,000, with discounts 30 + 20,
                ' gives 200 / 1,000 × 50 = 10, stored as -10 when QtyPositve is 0.
                If Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) > 0 AndAlso Common.MyConvertToDecimal(Txt_GrandTotal.Text) <> 0 Then
                    Dim FreightRationalized As Decimal

                    ' The share uses the row's Amount over GrandTotal, times the sum of both
                    ' special discounts. The variable bears a freight name but carries the
                    ' discount share.
                    FreightRationalized = ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells("Amount").Value) / Common.MyConvertToDecimal(Txt_GrandTotal.Text)) * (Common.MyConvertToDecimal(Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text)))

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Disc_Rationalized"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - FreightRationalized), FreightRationalized)
                    cnt = cnt + 1

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Disc_Rationalized"
                    ' Without a positive TotalAfterFreight and a nonzero GrandTotal, each line
                    ' gets a discount share of 0.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If

                ' Freight is spread by each line's share of GrandTotal, and the GrandTotal > 0
                ' test keeps the divisor above zero. Example: 200 / 1,000 × freight 100 = 20.
                If Common.MyConvertToDecimal(Txt_GrandTotal.Text) > 0 Then
                    Dim FreightRationalized As Decimal

                    ' The row's Amount cell is divided as it stands here, without
                    ' MyConvertToDecimal, unlike the discount share above.
                    FreightRationalized = ((Grd_SaleTax.Rows(r).Cells("Amount").Value / Common.MyConvertToDecimal(Txt_GrandTotal.Text)) * Common.MyConvertToDecimal(Txt_FreightCharges.Text))


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Freight_Rationalized"
                    ' The sign comes from n_Qty_Minus_Or_Plus, not directly from QtyPositve, so it
                    ' also depends on who pays the freight. A blank sign keeps the value positive.
                    ' Example: freight account 1 with QtyPositve 0 gives -20.
                    Trans2_Master(1, cnt) = IIf(n_Qty_Minus_Or_Plus = "-", (0 - FreightRationalized), FreightRationalized)
                    cnt = cnt + 1

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Freight_Rationalized"
                    ' With a GrandTotal of 0 or less, each line gets a freight share of 0.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If


                ' Amount and amount after value addition are signed by QtyPositve. Value added,
                ' rates, commission, shipping and transfer figures stay unsigned.
                If RateColumnVisible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Amount"
                    ' Example: an Amount of 200 is stored as -200 when QtyPositve is 0 and as 200
                    ' when it is 1.
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Amount").Value)), Common.MyConvertToDecimal(.Cells("Amount").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "ValueAdded"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Value Added").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "RateAfterValueAddition"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(DiscPrice_Caption & " after Value Addition").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "AmountAfterValueAddition"
                    Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Amount after Value Addition").Value)), Common.MyConvertToDecimal(.Cells("Amount after Value Addition").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_percent"
                    ' Commission, shipping GST and IBFT figures are stored as entered in the grid;
                    ' no sign rule is applied.
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Comm.%").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Comm. Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Commission"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total after Comm.").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Shipping_Charges"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Shp/Chg").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("GST/Shp %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("GST/Shp Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_ShippingGST"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total After GST/Shp.").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("IBFT %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("IBFT Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Ibft"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total after IBFT.").Value)
                    cnt = cnt + 1

                ElseIf RateColumnVisible = 0 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Amount"
                    ' With the rate columns hidden, each amount, commission, shipping and transfer
                    ' figure of the line is stored as 0.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "ValueAdded"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "RateAfterValueAddition"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "AmountAfterValueAddition"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Commission"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Shipping_Charges"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_ShippingGST"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Ibft"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                End If

                ' Transport charges are spread by value when the mode is 1 and by weight when it
                ' is 2. For any other mode, no Transportation_rationalized column is added, for
                ' every row alike.
                If Common.MyConvertToDecimal(Txt_TransportCharges.Text) > 0 Then
                    Select Case TransportRationalizeOnValueOrWeight
                        Case 1
                            Dim TransportationRationalized As Decimal

                            ' This is the value share against TotalAfterFreight. Example: 200 /
                            ' 1,150 × 115 = 20, stored as -20 when QtyPositve is 0.
                            TransportationRationalized = ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells("Amount").Value) / Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text)) * Common.MyConvertToDecimal(Txt_TransportCharges.Text))

                            ReDim Preserve Trans2_Master(2, cnt)
                            Trans2_Master(0, cnt) = "Transportation_rationalized"
                            ' The value share is signed by QtyPositve, not by the freight payer
                            ' used for Freight_Rationalized.
                            Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - TransportationRationalized), TransportationRationalized)
                            cnt = cnt + 1
                        Case 2
                            Dim TransportationWeightRationalized As Decimal
                            ' This is the weight share against TotalWeight. Example: a row of 40
                            ' in a total weight of 200, with charges 115, gives 40 / 200 × 115 =
                            ' 23.
                            TransportationWeightRationalized = If(Common.MyConvertToDecimal(Txt_TotalWeight.Text) = 0, 0D, ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells(Weight_Caption).Value) / Common.MyConvertToDecimal(Txt_TotalWeight.Text)) * Common.MyConvertToDecimal(Txt_TransportCharges.Text)))

                            ReDim Preserve Trans2_Master(2, cnt)
                            Trans2_Master(0, cnt) = "Transportation_rationalized"
                            ' The weight share follows the same QtyPositve sign rule, and a total
                            ' weight of 0 gives a share of 0 for every row.
                            Trans2_Master(1, cnt) = IIf(QtyPositve = 0, (0 - TransportationWeightRationalized), TransportationWeightRationalized)
                            cnt = cnt + 1
                    End Select

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Transportation_rationalized"
                    ' With no transport charges, each line gets a transport share of 0.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If

                ' Trans # holds the saved line id; 0 means the row has never been written.
                Dim TransId As Long = Common.MyConvertToDecimal(.Cells("Trans #").Value)
                ' Each row's item is recorded once, deleted rows included, so those items'
                ' balances are recomputed after the deletion below.
                If Not Items_Touched.Contains(Common.MyConvertToDecimal(.Cells("Item #").Value)) Then Items_Touched.Add(Common.MyConvertToDecimal(.Cells("Item #").Value))
                ' Edit_Status picks the action. Deleted rows are only queued; rows already saved
                ' under an existing header and not marked Inserted are updated in place; all other
                ' rows are inserted. Example: a new line with Trans # 0 is inserted, and one with
                ' Trans # 57 and status Original is updated.
                If Common.MyConvertToDecimal(.Cells("Edit_Status").Value) = Common.Detail_EditStatus.Deleted Then
                    ' A deleted row that was never saved (Trans # 0) is simply dropped, and its
                    ' column list goes unused.
                    If TransId > 0 Then Deleted_Ids.Add(TransId)
                ElseIf TransId > 0 And HeaderExists And Common.MyConvertToDecimal(.Cells("Edit_Status").Value) <> Common.Detail_EditStatus.Inserted Then
                    Save_Fields("saletax_d", Trans2_Master, cnt, "saletaxd_id", TransId)
                    ' Marking the row Original after the update means the next save still takes
                    ' the update path for it.
                    .Cells("Edit_Status").Value = Common.Detail_EditStatus.Original
                Else
                    ' The new id goes back into Trans # and the row is marked Original, so a
                    ' second direct save updates this line instead of inserting it again.
                    .Cells("Trans #").Value = Save_Fields("saletax_d", Trans2_Master, cnt, "", Nothing)
                    .Cells("Edit_Status").Value = Common.Detail_EditStatus.Original
                End If
            End With
        Next

        ' Deletes run after the loop, and the saletaxm_id condition keeps each one to lines of
        ' this invoice.
        For Each Id As Long In Deleted_Ids
            Dim DelCmd As New MySqlCommand("delete from saletax_d where saletaxd_id=@id and saletaxm_id=@m", conn)
            DelCmd.Parameters.AddWithValue("@id", Id)
            DelCmd.Parameters.AddWithValue("@m", saletaxm_id)
            DelCmd.ExecuteNonQuery()
        Next
        ' Balances are recomputed only after inserts, updates and deletes are all done, so each
        ' reflects the final set of lines; item ids of 0 are skipped.
        For Each Item_Id As Long In Items_Touched
            If Item_Id > 0 Then ItemBalanceUpdate(Item_Id)
        Next

        ' Ledger and stock postings are rebuilt by the Common helpers from the saved invoice, each
        ' only when this voucher type makes them. Both run even when SaveLines is False, so a
        ' header-only save still refreshes them.
        If FinancialEntries = 1 Then
            Common.update_financials(4, saletaxm_id)
        End If
        If StockEntries = 1 Then
            Common.update_StockEntries(2, saletaxm_id)
        End If

        ' The wastage of the lines is kept as a voucher of its own type (WastageTrans_vouchertypeid),
        ' numbered in wastage_saletaxmId of this invoice; a save writes it anew.
        If Wastage_Visible = 1 And SaveLines Then
            ' A first wastage save draws a header id for the wastage voucher and records it on
            ' this invoice. The draw comes after this invoice's header is written, so the two ids
            ' are drawn one after the other.
            If wastage_saletaxmId = 0 Then
                wastage_saletaxmId = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
                Dim WCmd As New MySqlCommand("update saletax_m set wastage_saletaxmId=@w where saletaxm_id=@id", conn)
                WCmd.Parameters.AddWithValue("@w", wastage_saletaxmId)
                WCmd.Parameters.AddWithValue("@id", saletaxm_id)
                WCmd.ExecuteNonQuery()
            Else
                ' On later saves the earlier wastage voucher is removed from both invoice tables
                ' and from the financial and stock tables, which match on m_id, before
                ' save_saletax_WastageTrans writes it again.
                For Each Tbl As String In New String() {"saletax_d", "saletax_m"}
                    Dim WDel As New MySqlCommand("delete from " & Tbl & " where saletaxm_id=@w", conn)
                    WDel.Parameters.AddWithValue("@w", wastage_saletaxmId)
                    WDel.ExecuteNonQuery()
                Next
                For Each Tbl As String In New String() {FinancialsTable_Name, StocksTable_Name}
                    Dim WDel As New MySqlCommand("delete from " & Tbl & " where m_id=@w", conn)
                    WDel.Parameters.AddWithValue("@w", wastage_saletaxmId)
                    WDel.ExecuteNonQuery()
                Next
            End If
            ' The wastage voucher is written only when SaveLines is True, so a header-only direct
            ' save leaves the previous wastage voucher in place.
            save_saletax_WastageTrans(e)
        End If

        If Not LockAfterSave Then
            ' Direct save: the entry stays open and later saves amend this invoice.
            AddorEdit = "Edit"
            Exit Sub
        End If

        ' Clearing AddorEdit before the reload closes the entry, so any save call from here on
        ' returns at once until Add or Edit opens it again.
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        ' The screen is refilled from the database by the saved id, so what is shown after the
        ' save is what was stored, with each line's stored values.
        Fill_All(saletaxm_id, 0, 0, 0, "")
        SetRecordStatus("lock")
        ' Holder controls and the embedded line editor are removed after the lock, leaving only
        ' the read-only view.
        Dispose_Holder(Panel1)
        dispose_ChildForm()

        ' Printing and starting the next invoice happen only after the lock. Add_saletax repeats
        ' the rights check before it opens a new entry.
        If AutoPrintAfterSave_Enabled = 1 Then
            Tb_Print_Click(Tb_Print, e)
        End If
        If AutoAddNewAfterSave_Enabled = 1 Then
            Add_saletax()
        End If
    End Sub
#End Region

End Class

' Shows subscription data in read-only form, reloads master records, checks print rights before
' the SMS message, fills customer details on selection and lists the customer's account ledger.
' makeGroupBoxReadOnly lays a new panel over a group of inputs and copies each field into a plain
' label at the same place, so the values stay visible but cannot be edited. Show_PartyLedger looks
' up the customer's account id, runs the proc_accledger stored procedure and shows at most the
' last 50 rows before calling show_partyBalance.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Private Sub makeGroupBoxReadOnly(ByVal groupbx As Panel)
		' Only one overlay exists at a time, held in groupbx_ro, so any earlier one is disposed
		' before a new one is built.
		If Not IsNothing(groupbx_ro) Then
			groupbx_ro.Dispose()
		End If
		groupbx_ro = New Panel
		groupbx_ro.Left = groupbx.Left + 0
		groupbx_ro.Top = groupbx.Top + 0
		groupbx_ro.Width = groupbx.Width
		groupbx_ro.Height = groupbx.Height
		groupbx_ro.Visible = True
		' Same parent and bounds as the source panel, brought to the front, so the overlay covers
		' the editable controls completely.
		groupbx_ro.Parent = groupbx.Parent
		groupbx_ro.BringToFront()
		groupbx_ro.Name = "GroupBx_Ro"
		For Each ctl In groupbx_ro.Controls
			ctl.dispose()
		Next
		Dim i As Integer = 0
		Dim k As Integer = groupbx.Controls.Count
		' ReDim with bound k gives k+1 slots, and i grows at most once per control, so it cannot
		' run past the end. For example, 10 controls give slots 0 to 10.
		ReDim rb_(k)
		For Each ctrl In groupbx.Controls
			If TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is DateTimePicker Then
				rb_(i) = New Label
				rb_(i).Name = "rb_" & i
				rb_(i).Text = ctrl.text
				rb_(i).AutoSize = False
				rb_(i).Top = ctrl.top
				rb_(i).Left = ctrl.left
				rb_(i).Width = ctrl.width
				rb_(i).Height = ctrl.height
				rb_(i).BorderStyle = BorderStyle.Fixed3D
				rb_(i).Font = ctrl.font
				rb_(i).TextAlign = ContentAlignment.MiddleLeft
				rb_(i).BackColor = Color.White
				rb_(i).Visible = ctrl.visible
				groupbx_ro.Controls.Add(rb_(i))
				i += 1
			ElseIf InStr(LCase(ctrl.name), "slcmulticombo", CompareMethod.Binary) Then
				rb_(i) = New Label
				rb_(i).Name = "rb_" & i
				rb_(i).Text = ctrl.text
				rb_(i).Top = ctrl.top
				rb_(i).Left = ctrl.left
				rb_(i).Width = ctrl.width
				rb_(i).Height = ctrl.height
				rb_(i).BorderStyle = BorderStyle.Fixed3D
				rb_(i).Font = ctrl.font
				rb_(i).Visible = ctrl.visible
				rb_(i).TextAlign = ContentAlignment.MiddleLeft
				rb_(i).BackColor = Color.White
				groupbx_ro.Controls.Add(rb_(i))
				i += 1
			ElseIf TypeOf (ctrl) Is Label Then
				rb_(i) = New Label
				rb_(i).Name = "rb_" & i
				rb_(i).Text = ctrl.text
				rb_(i).AutoSize = ctrl.autosize
				rb_(i).Width = ctrl.width
				rb_(i).Height = ctrl.height
				rb_(i).Top = ctrl.top
				rb_(i).Left = ctrl.left
				rb_(i).BorderStyle = ctrl.borderstyle
				rb_(i).Font = ctrl.font
				rb_(i).Visible = ctrl.visible
				rb_(i).TextAlign = ctrl.textalign
				rb_(i).BackColor = ctrl.backcolor
				groupbx_ro.Controls.Add(rb_(i))
				i += 1
			ElseIf TypeOf (ctrl) Is PictureBox Then
				rb_(i) = New Label
				rb_(i).Name = "rb_" & i
				rb_(i).Text = "?"
				rb_(i).AutoSize = False
				rb_(i).Width = ctrl.width
				rb_(i).Height = ctrl.height
				rb_(i).Top = ctrl.top
				rb_(i).Left = ctrl.left
				rb_(i).BorderStyle = BorderStyle.Fixed3D
				rb_(i).Font = ctrl.font
				rb_(i).Visible = ctrl.visible
				rb_(i).TextAlign = ContentAlignment.MiddleCenter
				groupbx_ro.Controls.Add(rb_(i))
				i += 1
			ElseIf TypeOf (ctrl) Is Panel Then
				Dim p As New Panel
				p.Width = ctrl.width
				p.Height = ctrl.height
				p.Top = ctrl.top
				p.Left = ctrl.left
				p.BorderStyle = ctrl.borderstyle
				p.BackColor = ctrl.backcolor
				p.Visible = True
				groupbx_ro.Controls.Add(p)
				i += 1
				For Each c In ctrl.controls
					If TypeOf (c) Is RadioButton Then
						Dim l As New Label
						l.Width = c.width
						l.Height = c.height
						l.Top = c.top
						l.Left = c.left
						l.Text = c.text
						l.TextAlign = ContentAlignment.MiddleCenter
						p.Controls.Add(l)
					End If
				Next
			End If
		Next
		groupbx_ro.BringToFront()
	End Sub
#End Region
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
		refresh_master()
	End Sub
	Public Sub refresh_master()
        ' Reloads using the currently selected fiscal year and company, then shows the navigation
        ' buttons again.
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
		Move_First.Visible = True
		Move_Previous.Visible = True
		Move_Next.Visible = True
		Move_Last.Visible = True
	End Sub
    Private Sub SMSq()
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no rights row matches, ExecuteScalar returns Nothing, which converts to 0, so a
        ' missing right is treated the same as a zero right.
        Dim noXs As Integer = cmd.ExecuteScalar 'rs for getting rights
        If noXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
            MsgBox("Sent to SMS Queue", MsgBoxStyle.OkOnly)

        End If
    End Sub
    Private Sub Tb_SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SMSq()
    End Sub
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        Txt_CustId.Text = SlcMultiCombo_Customer.SelectedRow("Id")
        Lbl_CustomerCellNo.Text = SlcMultiCombo_Customer.SelectedRow("Contact")
        lbl_CustomerDetail.Text = SlcMultiCombo_Customer.SelectedRow("Address")
        ' Only the customer type is checked for DBNull; IIf evaluates both branches, but reading
        ' the value is harmless.
        Lbl_CustType.Text = IIf(IsDBNull(SlcMultiCombo_Customer.SelectedRow("Cust Type")), "", SlcMultiCombo_Customer.SelectedRow("Cust Type"))
        Cmb_LetterHead.SelectedValue = SlcMultiCombo_Customer.SelectedRow("Hid")
    End Sub
    Private Sub Show_PartyLedger()
        ' A customer id of 0 means no customer is chosen, so the grid and balance are cleared
        ' instead of querying.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            Grd_PartyLedger.RowCount = 0
            Lbl_PartyBalance.Text = "0.00"
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("select customer_coaid from customers where customer_id=@customer_id", conn)
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))

        Dim cmd3 As New MySqlCommand("proc_accledger", conn)
        cmd3.CommandType = CommandType.StoredProcedure
        Dim para11 = cmd3.Parameters.Add("v_coa_id", MySqlDbType.Text)
        Dim para22 = cmd3.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        Dim para33 = cmd3.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim para44 = cmd3.Parameters.Add("v_Detailed", MySqlDbType.Int24)
        ' The account id found for the customer is passed to the procedure, with a date range from
        ' 1901 to now and a detail flag of 0.
        para11.Value = MyConvertToDecimal(cmd.ExecuteScalar)
        para22.Value = MySqlDateTime("1/1/1901")
        para33.Value = MySqlDateTime(Now)
        para44.Value = 0
        cmd3.ExecuteNonQuery()
        Dim ds3 As New DataSet
        Dim da3 As New MySqlDataAdapter
        da3.SelectCommand = cmd3
        da3.Fill(ds3, "proc_accledger")
        Grd_PartyLedger.RowCount = 0

        Dim start As Integer = 0
        ' Only the last 50 rows are shown. For example, 120 rows give start 70, so rows 70 to 119
        ' appear.
        If ds3.Tables(0).Rows.Count > 50 Then
            start = ds3.Tables(0).Rows.Count - 50
        End If
        For n As Integer = start To ds3.Tables(0).Rows.Count - 1
            Dim dsrow As DataRow
            dsrow = (ds3.Tables(0).Rows(n))
            Grd_PartyLedger.Rows.Add({dsrow("Dated"), dsrow("OB"), dsrow("vno"), MyConvertToCurrency(CDec(dsrow("open_amount")))})
            dsrow = Nothing
        Next
        ' Sorting is turned off so the rows keep the order the procedure returned them in.
        For Each dc As DataGridViewColumn In Grd_PartyLedger.Columns
            dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next dc
        If Grd_PartyLedger.RowCount > 0 Then
            ' Selecting the last row and setting it as the current cell scrolls the grid to the
            ' newest entry.
            Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Selected = True
            Grd_PartyLedger.CurrentCell = Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Cells(1)
        End If
        show_partyBalance()
    End Sub
End Class

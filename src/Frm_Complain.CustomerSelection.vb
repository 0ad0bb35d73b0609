' Shows a complaint form's customer details and can freeze an input panel behind a read-only copy.
' makeGroupBoxReadOnly lays a new panel, kept in groupbx_ro, over the given panel and redraws each
' supported child as a static label or panel, keeping the labels in rb_. Choosing a customer in
' SlcMultiCombo_Customer fills the contact, address and type boxes, then looks up the display id
' and building. It then calls Show_PartySubscriptionAndReceipt for the latest subscription and
' receipt. Tb_Refresh reloads the master data for the chosen fiscal year and company and shows the
' record navigation buttons.
Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    Private Sub makeGroupBoxReadOnly(ByVal groupbx As Panel)
        ' Only one overlay is kept at a time, so any earlier one is disposed before a new one is
        ' built.
        If Not IsNothing(groupbx_ro) Then
            groupbx_ro.Dispose()
        End If
        ' The overlay takes the source panel's bounds and parent and is brought to the front, so
        ' it covers the live controls. Clicks and typing then land on the copy instead of the
        ' inputs.
        groupbx_ro = New Panel()
        groupbx_ro.Left = groupbx.Left + 0
        groupbx_ro.Top = groupbx.Top + 0
        groupbx_ro.Width = groupbx.Width
        groupbx_ro.Height = groupbx.Height
        groupbx_ro.Visible = True
        groupbx_ro.Parent = groupbx.Parent
        groupbx_ro.BringToFront()
        groupbx_ro.Name = "GroupBx_Ro"

        For Each ctl As Object In groupbx_ro.Controls
            ctl.dispose()
        Next

        Dim j As Integer = 0
        Dim cnt As Integer = groupbx.Controls.Count

        ' This gives indices 0 to cnt. With 5 child controls there are 6 slots, and j rises at
        ' most once per control.
        ReDim rb_(cnt)

        ' Each child's position is copied as is. This works because the overlay's origin matches
        ' the source panel's, so every copy lands over its original.
        For Each ctl As Object In groupbx.Controls
            ' Editable inputs become bordered slate-gray labels that show the control's current
            ' text and keep its visibility.
            If (TypeOf (ctl) Is ComboBox) Or (TypeOf (ctl) Is TextBox) Or (TypeOf (ctl) Is DateTimePicker) Then
                rb_(j) = New Label()
                rb_(j).Name = "rb_" & j
                rb_(j).Text = ctl.text
                rb_(j).AutoSize = False
                rb_(j).Top = ctl.top
                rb_(j).Left = ctl.left
                rb_(j).Width = ctl.width
                rb_(j).Height = ctl.height
                rb_(j).BorderStyle = BorderStyle.FixedSingle
                rb_(j).Font = ctl.font
                rb_(j).TextAlign = ContentAlignment.MiddleLeft
                rb_(j).BackColor = Color.SlateGray
                rb_(j).ForeColor = Color.White
                rb_(j).Visible = ctl.visible
                groupbx_ro.Controls.Add(rb_(j))
                j = j + 1
            ElseIf InStr(LCase(ctl.name), "slcmulticombo") Then
                rb_(j) = New Label()
                rb_(j).Name = "rb_" & j
                rb_(j).Text = ctl.text
                rb_(j).Top = ctl.top
                rb_(j).Left = ctl.left
                rb_(j).Width = ctl.width
                rb_(j).Height = ctl.height
                rb_(j).BorderStyle = BorderStyle.FixedSingle
                rb_(j).Font = ctl.font
                rb_(j).Visible = ctl.visible
                rb_(j).TextAlign = ContentAlignment.MiddleLeft
                rb_(j).BackColor = Color.SlateGray
                rb_(j).ForeColor = Color.White
                groupbx_ro.Controls.Add(rb_(j))
                j = j + 1
            ElseIf TypeOf (ctl) Is Label Then
                rb_(j) = New Label()
                rb_(j).Name = "rb_" & j
                rb_(j).Text = ctl.text
                rb_(j).AutoSize = ctl.autosize
                rb_(j).Width = ctl.width
                rb_(j).Height = ctl.height
                rb_(j).Top = ctl.top
                rb_(j).Left = ctl.left
                rb_(j).BorderStyle = IIf(ctl.BorderStyle = BorderStyle.None, BorderStyle.None, BorderStyle.FixedSingle)
                rb_(j).Font = ctl.font
                rb_(j).Visible = ctl.visible
                rb_(j).TextAlign = ctl.textalign
                rb_(j).BackColor = ctl.backcolor
                groupbx_ro.Controls.Add(rb_(j))
                j = j + 1
            ElseIf TypeOf (ctl) Is PictureBox Then
                rb_(j) = New Label()
                rb_(j).Name = "rb_" & j
                rb_(j).Text = "?"
                rb_(j).AutoSize = False
                rb_(j).Width = ctl.width
                rb_(j).Height = ctl.height
                rb_(j).Top = ctl.top
                rb_(j).Left = ctl.left
                rb_(j).BorderStyle = BorderStyle.FixedSingle
                rb_(j).Font = ctl.font
                rb_(j).Visible = ctl.visible
                rb_(j).TextAlign = ContentAlignment.MiddleCenter
                groupbx_ro.Controls.Add(rb_(j))
                j = j + 1
            ElseIf TypeOf (ctl) Is Panel Then
                Dim p As Panel = New Panel()
                p.Width = ctl.width
                p.Height = ctl.height
                p.Top = ctl.top
                p.Left = ctl.left
                p.BorderStyle = BorderStyle.FixedSingle
                p.BackColor = Color.White
                p.ForeColor = Color.Black
                p.Visible = True
                groupbx_ro.Controls.Add(p)
                j = j + 1
                For Each radio As Object In ctl.controls
                    ' Only the checked radio button's text is shown, at 20,20. Unchecked options
                    ' leave no trace.
                    If TypeOf (radio) Is RadioButton Then
                        If radio.checked = True Then
                            Dim l As Label = New Label()
                            l.Width = radio.width
                            l.Height = radio.height
                            l.Top = 20
                            l.Left = 20
                            l.Text = radio.text
                            l.TextAlign = ContentAlignment.MiddleCenter
                            p.Controls.Add(l)
                        End If
                    ElseIf InStr(LCase(radio.name), "slcmulticombo") Then
                        If radio.visible = True Then
                            Dim l As Label = New Label()
                            l.Width = radio.width
                            l.Height = radio.height
                            l.Top = 20
                            l.Left = radio.left
                            ' The combo is shown as its text followed by its id in brackets, for
                            ' example "Main Street (12)".
                            l.Text = radio.mytext & " (" & radio.myid & ")"
                            l.TextAlign = ContentAlignment.BottomRight
                            p.Controls.Add(l)
                        End If
                    ElseIf TypeOf (radio) Is DateTimePicker Then
                        If radio.visible = True Then
                            Dim l As Label = New Label()
                            l.Width = radio.width
                            l.Height = radio.height
                            l.Top = 20
                            l.Left = radio.left
                            l.Text = radio.text
                            l.TextAlign = ContentAlignment.BottomLeft
                            p.Controls.Add(l)
                        End If
                    End If
                Next
            End If
        Next
        ' This brings the overlay to the front again after all its children are added, so it stays
        ' above the original panel.
        groupbx_ro.BringToFront()
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        refresh_master()
    End Sub

    Private Sub refresh_master()
        ' The two -1 arguments go with the selected fiscal year and company. The navigation
        ' buttons are shown only after the load returns.
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        Me.Move_First.Visible = True
        Me.Move_Previous.Visible = True
        Me.Move_Next.Visible = True
        Me.Move_Last.Visible = True
    End Sub

    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        ' The mode decides how much is filled. 0 fills contact, address and customer type and then
        ' checks the cell number. 1 fills only the address. Any other value leaves these boxes
        ' unchanged.
        If Multidimensional_Address = 0 Then
            Txt_CustomerCellNo.Text = SlcMultiCombo_Customer.SelectedRow.Item("Contact")
            Txt_CustomerDetail.Text = SlcMultiCombo_Customer.SelectedRow.Item("Address")
            Txt_CustType.Text = SlcMultiCombo_Customer.SelectedRow.Item("Cust Type")
            VerifyCellNumberAndAsk(Txt_CustomerCellNo.Text)
        ElseIf Multidimensional_Address = 1 Then
            Txt_CustomerDetail.Text = SlcMultiCombo_Customer.SelectedRow.Item("Address")
        End If

        ' The customer's display id and building come from the customers table joined to
        ' customer_type through building_id. The result is read by column position: 0 is the
        ' display id, 1 the building id and 2 the building name.
        Dim ds As DataSet = Common.MyDataSet("select customers.display_id, buildings.customertype_id as b_id, buildings.customertype_name as b_name " & _
        "from customers inner join customer_type buildings on customers.building_id=buildings.customertype_id where customer_id=" & SlcMultiCombo_Customer.SelectedRow.Item("Id"), "Customers")

        ' If no row is found, the id and building fields keep their earlier values.
        If ds.Tables(0).Rows.Count > 0 Then
            Me.Txt_CustId.Text = ds.Tables(0).Rows.Item(0).Item(0)
            Me.SlcMultiCombo_Building.MyId = ds.Tables(0).Rows.Item(0).Item(1)
            Me.SlcMultiCombo_Building.MyText = ds.Tables(0).Rows.Item(0).Item(2)
        End If
        ' The subscription and receipt lookup runs whether or not the building row was found.
        Show_PartySubscriptionAndReceipt(SlcMultiCombo_Customer.SelectedRow.Item("Id"))
    End Sub

    Private Sub Show_PartySubscriptionAndReceipt(ByVal Customer_id As Integer)
        ' Sorting by ending date descending with LIMIT 1 returns only the subscription line that
        ' ends last for this customer.
        Dim SqlQuery As String = "SELECT subscription_d.Subscription_EndingDate, subscription_d.subscriptiond_id,subscribables.subscribable_name FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = " & Customer_id & ")  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1"
        Dim ds As DataSet = Common.MyDataSet(SqlQuery, "subscription_d")
        If ds.Tables(0).Rows.Count > 0 Then
            Txt_SubscribedUpto.Text = ds.Tables(0).Rows.Item(0).Item(0)
            ' The status compares the ending date with the current date and time. An ending date
            ' of tomorrow gives Valid; one from earlier today gives Expired.
            Me.Txt_SubscriptionStatus.Text = IIf(ds.Tables(0).Rows.Item(0).Item(0) > Now, "Valid", "Expired")
            Txt_SubscribedPackage.Text = ds.Tables(0).Rows.Item(0).Item(2)
        Else
            Txt_SubscribedPackage.Text = "Nothing Subscribed"
            Txt_SubscribedUpto.Text = "01/01/1901"
            Me.Txt_SubscriptionStatus.Text = "Invalid"
        End If
        ' The same latest-first, single-row pattern picks the newest sale receipt by its date.
        SqlQuery = "select salereceipt_m.dated, salereceipt_m.Display_id,salereceipt_m.chq_amount" & _
                    " from salereceipt_m" & _
                    " where salereceipt_m.customer_id = " & Customer_id & " ORDER BY salereceipt_m.dated DESC LIMIT 1"
        ds = Common.MyDataSet(SqlQuery, "salereceipt_m")

        If ds.Tables(0).Rows.Count > 0 Then
            Txt_LastReceiptDate.Text = ds.Tables(0).Rows.Item(0).Item(0)
            Txt_LastReceiptNumber.Text = ds.Tables(0).Rows.Item(0).Item(1)
            Txt_LastReceivedAmount.Text = ds.Tables(0).Rows.Item(0).Item(2)
        Else
            Txt_LastReceiptDate.Text = "01/01/1901"
            Txt_LastReceiptNumber.Text = "0"
            Txt_LastReceivedAmount.Text = "0"
        End If
    End Sub


End Class

' Wires the cheque receipt/issue form's toolbar buttons and record navigation to the form's load,
' save and edit routines. Navigation shares one index, RowPosition, into the first table of
' ds_SaleReceipt, and hands it to Fill_All after each valid move. refresh_master reloads that data
' through Fill_Master and then shows the navigation buttons. Find first runs a rights query for
' the current user and only then switches to the list tab. makeGroupBoxReadOnly covers a panel
' with a same-sized overlay of labels that copy its inputs, so the values stay visible but cannot
' be edited.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

#Region "Navigation"
    ''' <summary>
    ''' Jumps to index 0. No row-count check is made here, so the index is passed to Fill_All as it
    ''' is.
    ''' </summary>
    Private Sub move2first()
        RowPosition = 0
        Fill_All(RowPosition)

    End Sub
    ''' <summary>
    ''' The index is decremented first and checked afterward. From 0 it becomes -1, a message is
    ''' shown and the index is reset to 0 without calling Fill_All, so the displayed record does not
    ''' change.
    ''' </summary>
    Private Sub move2previous()
        RowPosition -= 1
        If (RowPosition < 0) Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern at the top end. With 5 rows, moving on from index 4 gives 5, which is greater
    ''' than 4, so the message is shown and the index is clamped back to 4 without a reload.
    ''' </summary>
    Private Sub move2next()
        RowPosition += 1
        If (RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1) Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    ''' <summary>
    ''' The last index is Rows.Count - 1, so 5 rows give 4. An empty table gives -1, and that value
    ''' is passed to Fill_All.
    ''' </summary>
    Private Sub move2last()
        RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub
    ''' <summary>
    ''' Each navigation button only forwards to the matching move2 routine, which holds all the
    ''' index logic.
    ''' </summary>
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        move2first()
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        move2previous()
    End Sub
    Private Sub move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        move2next()
    End Sub
    Private Sub move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        move2last()
    End Sub
#End Region
    ''' <summary>
    ''' The master toolbar buttons forward to the SaleReceipt routines. The detail buttons below do
    ''' the same for detail rows.
    ''' </summary>
    Private Sub tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_SaleReceipt()
    End Sub
    Private Sub tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_SaleReceipt()
    End Sub
    Private Sub tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_SaleReceipt()
    End Sub
    Private Sub tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_SaleReceipt()
    End Sub
    Private Sub tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_SaleReceipt()
    End Sub
    'Detail Events
    Private Sub tb_AddD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddD.Click
        Add_SaleReceiptd()
    End Sub
    Private Sub tb_DeleteD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD.Click
        delete_SaleReceiptd()
    End Sub

    Private Sub tb_EditD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditD.Click
        edit_SaleReceiptd()
    End Sub
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' The query returns right_id, or 0 when it is null, for three things together: the
        ' logged-in user, this form's voucher type taken from the form's Tag, and the 'Search'
        ' access type. The user name is read from the login form's Txt_Id text box.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and converting Nothing to
        ' Integer gives 0. A missing row and a null right_id therefore both land in the denied
        ' branch. conn must already be open, because the command does not open it.
        Dim RytS As Integer = cmd.ExecuteScalar
        If RytS = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else

            ' Granted search only switches to the tab page named TabMain_List. No query runs here.
            Tab_Main.SelectedTab = Tab_Main.TabPages.Item("TabMain_List")
        End If
    End Sub

    'Detail Events End

    Private Sub makeGroupBoxReadOnly(ByVal groupbx As Panel)
        ' Only one overlay exists at a time. The previous one held in groupbx_ro is disposed
        ' before a new one is built.
        If Not IsNothing(groupbx_ro) Then groupbx_ro.Dispose()
        groupbx_ro = New Panel()
        ' The overlay takes the same position and size in the same parent and is brought to the
        ' front, so it covers the original panel and intercepts clicks on it.
        groupbx_ro.Left = groupbx.Left + 0
        groupbx_ro.Top = groupbx.Top + 0
        groupbx_ro.Width = groupbx.Width
        groupbx_ro.Height = groupbx.Height
        groupbx_ro.Visible = True
        groupbx_ro.Parent = groupbx.Parent
        groupbx_ro.BringToFront()
        groupbx_ro.Name = "GroupBx_Ro"

        For Each ctrl As Object In groupbx_ro.Controls
            ctrl.dispose()
        Next
        Dim ctr As Integer = 0
        Dim qty As Integer = groupbx.Controls.Count
        ' ReDim sets the upper bound, so qty controls give qty + 1 slots. That is enough because
        ' ctr grows by at most one per top-level control.
        ReDim rb_(qty)


        For Each ctrl As Object In groupbx.Controls

            ' Inputs become flat labels with the same text and geometry. Their coordinates are
            ' relative to the source panel, and they still line up because the overlay shares its
            ' origin and size.
            If TypeOf ctrl Is ComboBox Or TypeOf ctrl Is TextBox Or TypeOf ctrl Is DateTimePicker Then
                rb_(ctr) = New Label
                rb_(ctr).Name = "rb_" & ctr
                rb_(ctr).Text = ctrl.text
                rb_(ctr).AutoSize = False
                rb_(ctr).Top = ctrl.top
                rb_(ctr).Left = ctrl.left
                rb_(ctr).Width = ctrl.width
                rb_(ctr).Height = ctrl.height
                rb_(ctr).BorderStyle = BorderStyle.FixedSingle
                rb_(ctr).Font = ctrl.font
                rb_(ctr).TextAlign = ContentAlignment.MiddleLeft
                rb_(ctr).BackColor = Color.SlateGray
                rb_(ctr).ForeColor = Color.White
                rb_(ctr).Visible = ctrl.visible
                groupbx_ro.Controls.Add(rb_(ctr))
                ctr = ctr + 1
            ElseIf InStr(LCase(ctrl.name), "slcmulticombo") Then
                rb_(ctr) = New Label
                rb_(ctr).Name = "rb_" & ctr
                rb_(ctr).Text = ctrl.text
                rb_(ctr).Top = ctrl.top
                rb_(ctr).Left = ctrl.left
                rb_(ctr).Width = ctrl.width
                rb_(ctr).Height = ctrl.height
                rb_(ctr).BorderStyle = BorderStyle.FixedSingle
                rb_(ctr).Font = ctrl.font
                rb_(ctr).Visible = ctrl.visible
                rb_(ctr).TextAlign = ContentAlignment.MiddleLeft
                rb_(ctr).BackColor = Color.SlateGray
                rb_(ctr).ForeColor = Color.White
                groupbx_ro.Controls.Add(rb_(ctr))
                ctr = ctr + 1
            ElseIf TypeOf ctrl Is Label Then
                rb_(ctr) = New Label
                rb_(ctr).Name = "rb_" & ctr
                rb_(ctr).Text = ctrl.text
                rb_(ctr).AutoSize = ctrl.autosize
                rb_(ctr).Width = ctrl.width
                rb_(ctr).Height = ctrl.height
                rb_(ctr).Top = ctrl.top
                rb_(ctr).Left = ctrl.left
                rb_(ctr).BorderStyle = IIf(ctrl.BorderStyle = BorderStyle.None, BorderStyle.None, BorderStyle.FixedSingle)
                rb_(ctr).Font = ctrl.font
                rb_(ctr).Visible = ctrl.visible
                rb_(ctr).TextAlign = ctrl.textalign
                rb_(ctr).BackColor = ctrl.backcolor
                groupbx_ro.Controls.Add(rb_(ctr))
                ctr = ctr + 1
            ElseIf TypeOf ctrl Is PictureBox Then
                rb_(ctr) = New Label
                rb_(ctr).Name = "rb_" & ctr
                rb_(ctr).Text = "?"
                rb_(ctr).AutoSize = False
                rb_(ctr).Width = ctrl.width
                rb_(ctr).Height = ctrl.height
                rb_(ctr).Top = ctrl.top
                rb_(ctr).Left = ctrl.left
                rb_(ctr).BorderStyle = BorderStyle.FixedSingle
                rb_(ctr).Font = ctrl.font
                rb_(ctr).Visible = ctrl.visible
                rb_(ctr).TextAlign = ContentAlignment.MiddleCenter
                groupbx_ro.Controls.Add(rb_(ctr))
                ctr = ctr + 1
            ElseIf TypeOf ctrl Is Panel Then
                ' A nested panel becomes a white bordered panel. ctr advances here even though no
                ' rb_ slot is filled, so the next label skips an index.
                Dim gb As New Panel
                gb.Width = ctrl.width
                gb.Height = ctrl.height
                gb.Top = ctrl.top
                gb.Left = ctrl.left
                gb.BorderStyle = BorderStyle.FixedSingle
                gb.BackColor = Color.White
                gb.ForeColor = Color.Black
                gb.Visible = True
                groupbx_ro.Controls.Add(gb)
                ctr = ctr + 1
                ' Inside a nested panel only checked radio buttons, visible multi-combos and
                ' visible date pickers are represented, each at Top 20. All other children are
                ' dropped.
                For Each ctl As Object In ctrl.controls
                    If TypeOf ctl Is RadioButton Then
                        If ctl.checked = True Then
                            Dim l_ As New Label
                            l_.Width = ctl.width
                            l_.Height = ctl.height
                            l_.Top = 20
                            l_.Left = 20
                            l_.Text = ctl.text
                            l_.TextAlign = ContentAlignment.MiddleCenter
                            gb.Controls.Add(l_)
                        End If
                    ElseIf InStr(LCase(ctl.name), "slcmulticombo") Then
                        If ctl.visible = True Then
                            Dim l_ As New Label
                            l_.Width = ctl.width
                            l_.Height = ctl.height
                            l_.Top = 20
                            l_.Left = ctl.left
                            ' Shows the combo's display text followed by its id, for example "Cash
                            ' (12)".
                            l_.Text = ctl.mytext & " (" & ctl.myid & ")"
                            l_.TextAlign = ContentAlignment.BottomRight
                            gb.Controls.Add(l_)
                        End If
                    ElseIf TypeOf ctl Is DateTimePicker Then
                        If ctl.visible = True Then
                            Dim l_ As New Label
                            l_.Width = ctl.width
                            l_.Height = ctl.height
                            l_.Top = 20
                            l_.Left = ctl.left
                            l_.Text = ctl.text
                            l_.TextAlign = ContentAlignment.BottomLeft
                            gb.Controls.Add(l_)
                        End If
                    End If
                Next
            End If
        Next ctrl
        ' Brought to the front again so that the finished overlay sits above everything in the
        ' parent.
        groupbx_ro.BringToFront()
    End Sub
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click

        refresh_master()
    End Sub
    Private Sub refresh_master()
        ' Reloads the master data for the currently selected fiscal year and company, then reveals
        ' the four navigation buttons.
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)

        Move_First.Visible = True
        Move_Previous.Visible = True
        Move_Next.Visible = True
        Move_Last.Visible = True
    End Sub

    ''' <summary>
    ''' After a customer is picked, the Contact, Address and Id2 columns of the selected row are
    ''' copied into the cell number, detail and customer id text boxes.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        Txt_CustomerCellNo.Text = SlcMultiCombo_Customer.SelectedRow("Contact")
        Txt_CustomerDetail.Text = SlcMultiCombo_Customer.SelectedRow("Address")

        Txt_CustId.Text = SlcMultiCombo_Customer.SelectedRow("Id2")
    End Sub
End Class

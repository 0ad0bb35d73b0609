' Loads the selected customer's jobs into the tree view and each job's parameters into the
' parameter grid. It also deletes jobs and opens an in-cell editor when a Detail cell is entered.
' Tree nodes are keyed by CustomerJob_Id, and that key is later read back as SelectedNode.Name to
' query or delete the job's customer_jobs_d rows. Selecting a node rebuilds the grid, and entering
' a Detail cell overlays a TextBox or ComboBox on a Holder panel. Contentcontrol_TextBox_Keydown
' then saves the text and closes that panel.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Populates Treeview with all jobs from the selected customer
    ''' </summary>
    Sub fill_treeview_Jobs()

        Dim Has_Rights_to_Search As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Has_Rights_to_Search.Parameters.AddWithValue("@module_id", Tag)
        Has_Rights_to_Search.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' With no matching rights row, ExecuteScalar returns Nothing, and VB converts that to 0,
        ' so the user is refused just as for a zero right_id.
        Dim Has_Rights_to_Searchint As Integer = Has_Rights_to_Search.ExecuteScalar
        If Has_Rights_to_Searchint = 0 Then
                MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        Log(Me.Tag, "REFRESH JOBS", "")
        Cursor = Cursors.AppStarting
        Tvw_Jobs.Nodes.Clear()
        Dim Cmd_Jobs As New MySqlCommand("SELECT * FROM customer_jobs jobs where jobs.customer_id=@customer_id order by jobs.display_id ", conn)
        Cmd_Jobs.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
        Dim Ds_jobs As New DataSet
        Dim Da_jobs As New MySqlDataAdapter(Cmd_Jobs)
        Da_jobs.Fill(Ds_jobs, "customer_jobs")
        For u = 0 To Ds_jobs.Tables(0).Rows.Count - 1
            ' The loop stops early once the refresh button's caption reads "&Refresh". The
            ' DoEvents call below lets queued UI events run between nodes, so that caption can
            ' change partway through.
            If Cmd_RefreshJobs.Text = "&Refresh" Then Exit For
            Dim node As New TreeNode
            ' The node key is the job id and is read back as SelectedNode.Name. The text joins
            ' prefix and number, e.g. prefix "J-" and Display_Id 12 give "J-12".
            node = Tvw_Jobs.Nodes.Add(Ds_jobs.Tables(0).Rows(u).Item("CustomerJob_Id"), Ds_jobs.Tables(0).Rows(u).Item("Display_Prefix") & Ds_jobs.Tables(0).Rows(u).Item("Display_Id"))
            Application.DoEvents()
        Next
        Cursor = Cursors.Arrow
        ' The handler ignores e, so Nothing is safe here. It always empties the parameter grid and
        ' reloads it only when a node is selected.
        Tvw_Jobs_AfterSelect(Me, Nothing)
        Tvw_Jobs.CollapseAll()
    End Sub

    Private Sub Tb_JobsDelete_Click(sender As Object, e As EventArgs) Handles Tb_JobsDelete.Click
        If Tvw_Jobs.SelectedNode Is Nothing Then Exit Sub
        ' Both deletes use the node key: the job row first, then its detail rows.
        ExecuteQuery("delete from customer_jobs where CustomerJob_Id=" & Tvw_Jobs.SelectedNode.Name)
        ExecuteQuery("delete from customer_jobs_d where Customer_Job_Id=" & Tvw_Jobs.SelectedNode.Name)
        Cmd_RefreshJobs_Click(Me, Nothing)
    End Sub

    Private Sub Tvw_Jobs_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Tvw_Jobs.AfterSelect
        Grd_JobParameters.RowCount = 0
        If Tvw_Jobs.SelectedNode Is Nothing Then Exit Sub
        ' The join supplies customertype_name, which becomes the parameter's display name in the
        ' grid.
        Dim Ds_JobParams As DataSet = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id   where Customer_Job_Id=" & Tvw_Jobs.SelectedNode.Name, "customer_jobs_d")
        For i = 0 To Ds_JobParams.Tables(0).Rows.Count - 1
            ' The values go in column order: detail id, type id, parameter name, detail text. The
            ' grid's columns must keep that order.
            Grd_JobParameters.Rows.Add(Ds_JobParams.Tables(0).Rows(i).Item("CustomerJobD_Id"), Ds_JobParams.Tables(0).Rows(i).Item("JobType_Id"), Ds_JobParams.Tables(0).Rows(i).Item("customertype_name"), Ds_JobParams.Tables(0).Rows(i).Item("Detail"))
        Next


    End Sub

    Private Sub Grd_JobParameters_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_JobParameters.CellEnter
        GrdCellEditing(Grd_JobParameters)
    End Sub

    Private Sub GrdCellEditing(sender As Object)

        Dim ColIndex As Point = Grd_JobParameters.CurrentCellAddress()

        ' Y below 0 means the grid has no current cell, so no editor is opened.
        If ColIndex.Y < 0 Then Exit Sub
        Select Case Grd_JobParameters.Columns(ColIndex.X).HeaderText
            Case "Detail"
                ' Any earlier overlay is removed first, so only one editor sits over the grid at a
                ' time.
                Dispose_Holder(Tab_Jobs)
                ' Consignee Name, Agent and Port get a ComboBox and every other parameter a
                ' TextBox. Both calls pass False, so no numeric filter is attached from here.
                Select Case Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("Job Parameter Name").Value
                    Case "Consignee Name"
                        Contentcontrol_ComboBox(sender, False)
                    Case "Agent"
                        Contentcontrol_ComboBox(sender, False)
                    Case "Port"
                        Contentcontrol_ComboBox(sender, False)
                    Case Else
                        Contentcontrol_TextBox(sender, False)
                End Select

        End Select
    End Sub

    Private Sub Contentcontrol_TextBox(sender As Object, AllowNumericOnly As Boolean)
        Dim txt As TextBox

        Dim holder As New Panel
        holder.Parent = (sender.Parent)
        holder.BorderStyle = BorderStyle.None

        holder.Top = (sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top) + (sender.Top)
        holder.Left = (sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left) + (sender.Left)
        holder.Size = (sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size)

        holder.Visible = True
        holder.Name = "Holder_TxtBox"
        holder.BringToFront()

        txt = New TextBox
        txt.Parent = holder
        txt.BorderStyle = BorderStyle.None
        txt.Top = 0
        txt.Left = 0
        txt.Size = holder.Size

        txt.Visible = True
        txt.BringToFront()
        ' Convert.ToString turns an empty or DBNull cell into an empty string.
        txt.Text = Convert.ToString(Grd_JobParameters.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X).Value)
        txt.TextAlign = Grd_JobParameters.Columns(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment

        Dim jk As New System.Drawing.Font("Segoe UI", 14, FontStyle.Regular)
        txt.Font = jk
        txt.Focus()
        If AllowNumericOnly = True Then
            AddHandler txt.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        End If

        ' KeyDown writes the text back to the cell and the database on Up, Down, Enter, or
        ' Left/Right at the text edge, then disposes the panel.
        AddHandler txt.KeyDown, AddressOf Contentcontrol_TextBox_Keydown

    End Sub


End Class

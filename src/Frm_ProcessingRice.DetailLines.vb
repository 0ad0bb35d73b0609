' Manages the four detail grids of a processing-rice record (loading, input, dust powder and
' services), each with the same add, edit and delete flow. Add and edit open a modal entry dialog
' that is handed this form through SourceForm. Delete removes the selected row from its database
' table by the row's d_id value, then from the grid. Every change is followed by Update_Net and
' Update_Contract_Master, and the toolbar handlers then resize that section's panel to fit its
' rows. The input section also holds the Find and Print buttons, both gated by a rights lookup for
' the current user on the module whose id is stored in the form's Tag.
Partial Public Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

#Region "Loading"
    Private Sub Add_Loading()
        ' When the section's toolbar is hidden, adding is not allowed, and the method returns
        ' without logging or opening the dialog.
        If Tb_AddDeleteEdit_Loading.Visible = False Then
            Exit Sub
        End If
        Log(Me.Tag, "ADD ", Me.Lbl_HeadingLoading.Text)
        ' The same dialog type serves add and edit, and only the title differs. No row id is
        ' passed, so the form reference set below is the only input the dialog receives here.
        Dim obj As New Frm_ProcessingRiceLoadingAddEdit()
        obj.Text = "Add New " & Me.Lbl_HeadingLoading.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        ' ShowDialog blocks until the dialog closes, and a form shown modally is not disposed when
        ' it closes, so it is released explicitly before the totals are refreshed.
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub delete_Loading()
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, for example when it is
        ' empty, so there is no row to act on.
        If Grd_Loading.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "DELETE ", Me.Lbl_HeadingLoading.Text)
        ' The database row is deleted first, using the d_id read from the current grid row.
        ' Removing the grid row first would lose that id.
        ExecuteQuery("delete from processrice_loading where processriceloading_id=" & Me.Grd_Loading.Rows(Grd_Loading.CurrentCellAddress.Y).Cells("d_id").Value)
        Me.Grd_Loading.Rows.Remove(Me.Grd_Loading.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_Loading()
        If Grd_Loading.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "EDIT ", Me.Lbl_HeadingLoading.Text)
        Dim obj As New Frm_ProcessingRiceLoadingAddEdit()
        obj.Text = "Edit " + Me.Lbl_HeadingLoading.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    ''' <summary>
    ''' Sizes the panel to show every row plus two extra row heights, using the first row's height
    ''' for all rows.
    ''' </summary>
    Private Sub Update_Loading_Height()
        If Grd_Loading.Rows.Count > 0 Then
            ' Example: a row height of 22, 5 rows, toolbar Top 0 and toolbar Height 25 give 22 * 7
            ' + 0 + 25 + 30 = 209 pixels.
            Panel_Loading.Height = Grd_Loading.Rows(0).Height * (Grd_Loading.Rows.Count + 2) + Tb_AddDeleteEdit_Loading.Top + Tb_AddDeleteEdit_Loading.Height + 30
        Else
            ' With no rows, the panel collapses to end at the bottom edge of its toolbar.
            Panel_Loading.Height = Tb_AddDeleteEdit_Loading.Top + Tb_AddDeleteEdit_Loading.Height
        End If
    End Sub

    ''' <summary>
    ''' Add_Loading already calls Update_Net. The height is recalculated here because the dialog may
    ''' have changed the row count.
    ''' </summary>
    Private Sub Tb_Add_Loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_Loading.Click
        Add_Loading()
        Update_Net()
        Update_Loading_Height()
    End Sub
    Private Sub Tb_Delete_Loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_Loading.Click
        delete_Loading()
        Update_Net()
        Update_Loading_Height()
    End Sub

    Private Sub Tb_Edit_Loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_Loading.Click
        edit_Loading()
        Update_Net()
        Update_Loading_Height()
    End Sub
    ''' <summary>
    ''' A double-click edits the current row but, unlike the Edit button, leaves the panel height
    ''' unchanged.
    ''' </summary>
    Private Sub Grd_Loading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Loading.DoubleClick
        edit_Loading()
    End Sub
#End Region

#Region "Input"
    Private Sub Add_Input()
        ' Same guard as the loading section: a hidden toolbar means adding is not allowed.
        If Tb_AddDeleteEdit_Input.Visible = False Then
            Exit Sub
        End If
        Log(Me.Tag, "ADD ", Me.Lbl_HeadingInput.Text)
        Dim obj As New Frm_ProcessingRiceInput()
        obj.Text = "Add New " & Me.Lbl_HeadingInput.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub delete_Input()
        If Grd_Input.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "DELETE ", Me.Lbl_HeadingInput.Text)
        ' Input rows are keyed by processriceinput_id, and the same order applies: delete in the
        ' database, then remove from the grid.
        ExecuteQuery("delete from processrice_input where processriceinput_id=" & Grd_Input.Rows(Grd_Input.CurrentCellAddress.Y).Cells("d_id").Value)
        Grd_Input.Rows.Remove(Grd_Input.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_Input()
        If Grd_Input.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "EDIT ", Me.Lbl_HeadingInput.Text)
        Dim obj As New Frm_ProcessingRiceInput()
        obj.Text = "Edit " + Me.Lbl_HeadingInput.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub Update_Input_Height()
        If Grd_Input.Rows.Count > 0 Then
            ' Same sizing rule as the loading panel: all rows plus two, plus the toolbar bottom,
            ' plus 30 pixels.
            Panel_Input.Height = Grd_Input.Rows(0).Height * (Grd_Input.Rows.Count + 2) + Tb_AddDeleteEdit_Input.Top + Tb_AddDeleteEdit_Input.Height + 30
        Else
            Panel_Input.Height = Tb_AddDeleteEdit_Input.Top + Tb_AddDeleteEdit_Input.Height
        End If
    End Sub

    Private Sub Tb_Add_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_Input.Click
        Add_Input()
        Update_Net()
        Update_Input_Height()
    End Sub
    Private Sub Tb_Delete_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_Input.Click
        delete_Input()
        Update_Net()
        Update_Input_Height()
    End Sub

    Private Sub Tb_Edit_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_Input.Click
        edit_Input()
        Update_Net()
        Update_Input_Height()
    End Sub
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' Search is allowed when this lookup returns at least one row for the user name, the
        ' module id held in Tag and the 'Search' access type. The user name is escaped before it
        ' is placed in the SQL text.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "FIND", "")
        Dim f As Integer
        ' Val reads leading digits, so '125' gives 125 and '12ab' gives 12. A cancelled or
        ' non-numeric entry gives 0, which skips the lookup.
        f = Val(InputBox("Enter " & Me.Lbl_FormCaption.Text & " to find"))
        If f <> 0 Then
            ' The entered number is passed to Fill_All as its third argument, with zeros for the
            ' first two.
            Fill_All(0, 0, f)
        End If
    End Sub
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        ' Same rights lookup as Find but for the 'Print' access type, with the user name passed as
        ' a command parameter.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim f As Integer
        ' With no matching row, ExecuteScalar returns Nothing, which converts to 0. Both a missing
        ' right and a right_id of 0 are therefore refused.
        f = cmd.ExecuteScalar
        If f = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim r As Object = Nothing
        ' Only print type 1 maps to a report. For any other PrintType_Id, the viewer is given
        ' Nothing as its source.
        Select Case PrintType_Id
            Case 1
                r = New Dsr_ProcessRice
        End Select
        Dim p_f As New CrystalDecisions.Shared.ParameterFields
        Dim p As New CrystalDecisions.Shared.ParameterField
        Dim p_v As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The report receives the current record through its 'Id' parameter, taken as text from
        ' Txt_Id.
        p.ParameterFieldName = "Id"
        p_v.Value = Me.Txt_Id.Text
        p.CurrentValues.Add(p_v)
        p_f.Add(p)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = p_f

        Frm_PrintPreview.rpt_Viewer.ReportSource = r
        ' The preview opens as a non-modal MDI child of mdiMain, so this handler returns while the
        ' preview stays open.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        ' sender is late-bound here, so this sets Enabled on whichever control raised the click.
        sender.Enabled = True
    End Sub

#End Region

#Region "DustPowder"
    Private Sub Add_DustPowder()
        ' Adding dust powder lines is blocked while this section's toolbar is hidden.
        If Tb_AddDeleteEdit_DustPowder.Visible = False Then
            Exit Sub
        End If
        Log(Me.Tag, "ADD ", Me.Lbl_HeadingDustPowder.Text)
        Dim obj As New Frm_ProcessingRiceDustPowderAddEdit()
        obj.Text = "Add New " & Me.Lbl_HeadingDustPowder.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub delete_DustPowder()
        If Grd_DustPowder.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "DELETE ", Me.Lbl_HeadingDustPowder.Text)
        ' Dust powder rows are keyed by processriceoutputdustpowder_id, and the id is read before
        ' the grid row is removed.
        ExecuteQuery("delete from processrice_output_dustpowder where processriceoutputdustpowder_id=" & Me.Grd_DustPowder.Rows(Grd_DustPowder.CurrentCellAddress.Y).Cells("d_id").Value)
        Me.Grd_DustPowder.Rows.Remove(Me.Grd_DustPowder.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_DustPowder()
        If Grd_DustPowder.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "EDIT ", Me.Lbl_HeadingDustPowder.Text)
        Dim obj As New Frm_ProcessingRiceDustPowderAddEdit()
        obj.Text = "Edit " + Me.Lbl_HeadingDustPowder.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub Update_DustPowder_Height()
        If Grd_DustPowder.Rows.Count > 0 Then
            ' Same sizing rule as the other sections, applied to the dust powder grid and panel.
            Panel_DustPowder.Height = Grd_DustPowder.Rows(0).Height * (Grd_DustPowder.Rows.Count + 2) + Tb_AddDeleteEdit_DustPowder.Top + Tb_AddDeleteEdit_DustPowder.Height + 30
        Else
            Panel_DustPowder.Height = Tb_AddDeleteEdit_DustPowder.Top + Tb_AddDeleteEdit_DustPowder.Height
        End If
    End Sub

    Private Sub Tb_Add_DustPowder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_DustPowder.Click
        Add_DustPowder()
        Update_Net()
        Update_DustPowder_Height()
    End Sub
    Private Sub Tb_Delete_DustPowder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_DustPowder.Click
        delete_DustPowder()
        Update_Net()
        Update_DustPowder_Height()
    End Sub

    Private Sub Tb_Edit_DustPowder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_DustPowder.Click
        edit_DustPowder()
        Update_Net()
        Update_DustPowder_Height()
    End Sub
    ''' <summary>
    ''' Edits on double-click without recalculating the panel height.
    ''' </summary>
    Private Sub Grd_DustPowder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_DustPowder.DoubleClick
        edit_DustPowder()
    End Sub
#End Region

#Region "Services"
    Private Sub Add_Service()
        ' Adding service lines is blocked while this section's toolbar is hidden.
        If Tb_AddDeleteEdit_Services.Visible = False Then
            Exit Sub
        End If
        Log(Me.Tag, "ADD ", Me.Lbl_HeadingServices.Text)
        Dim obj As New Frm_ProcessingRiceServicesAddEdit()
        obj.Text = "Add New " & Me.Lbl_HeadingServices.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub delete_Service()
        If Grd_Services.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "DELETE ", Me.Lbl_HeadingServices.Text)
        ' Service rows are keyed by processriceoutputservice_id, and the id is read before the
        ' grid row is removed.
        ExecuteQuery("delete from processrice_output_service where processriceoutputservice_id=" & Me.Grd_Services.Rows(Grd_Services.CurrentCellAddress.Y).Cells("d_id").Value)
        Me.Grd_Services.Rows.Remove(Me.Grd_Services.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_Service()
        If Grd_Services.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Log(Me.Tag, "EDIT ", Me.Lbl_HeadingServices.Text)
        Dim obj As New Frm_ProcessingRiceServicesAddEdit()
        obj.Text = "Edit " + Me.Lbl_HeadingServices.Text
        obj.SourceForm = Me
        obj.ShowDialog()
        obj.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub Update_Services_Height()
        If Grd_Services.Rows.Count > 0 Then
            ' Same sizing rule as the other sections, applied to the services grid and panel.
            Panel_Services.Height = Grd_Services.Rows(0).Height * (Grd_Services.Rows.Count + 2) + Tb_AddDeleteEdit_Services.Top + Tb_AddDeleteEdit_Services.Height + 30
        Else
            Panel_Services.Height = Tb_AddDeleteEdit_Services.Top + Tb_AddDeleteEdit_Services.Height
        End If
    End Sub

    Private Sub Tb_Add_Services_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_Services.Click
        Add_Service()
        Update_Net()
        Update_Services_Height()
    End Sub
    Private Sub Tb_Delete_Services_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_Services.Click
        delete_Service()
        Update_Net()
        Update_Services_Height()
    End Sub

    Private Sub Tb_Edit_Services_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_Services.Click
        edit_Service()
        Update_Net()
        Update_Services_Height()
    End Sub
    ''' <summary>
    ''' Edits on double-click without recalculating the panel height.
    ''' </summary>
    Private Sub Grd_Services_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Services.DoubleClick
        edit_Service()
    End Sub
#End Region

    ''' <summary>
    ''' Double-click handler for the input grid. It runs the same edit path as the input Edit button
    ''' but does not resize Panel_Input.
    ''' </summary>
    Private Sub Grd_Input_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Input.DoubleClick
        edit_Input()
    End Sub
End Class

' Fills two grids with maintenance parameters and complaint natures for the item selected in
' Tvw_COA, and switches the form between a browsing state and an editing state. Fill_ItemCategory
' reads the item id from Tvw_COA.SelectedNode, so a node must be selected before it runs. Each
' grid section runs only when its visibility flag equals 1. Every loaded row is tagged
' Detail_EditStatus.Original, which gives later editing code a baseline for judging changes.
' SetRecordStatus then decides which toolbar actions are offered.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

#Region "Form Sub Function"

    ''' <summary>
    ''' Both sections follow the same steps: clear the grid, query rows for the item ordered by
    ''' seq_id, add one grid row per record, then restyle the columns.
    ''' </summary>
    Private Sub Fill_ItemCategory()

        '===== [A] POPULATE MAINTENANCE PARAMETER ===================================================================
        If MaintenanceParameters_Visible = 1 Then
            Dim _Cmd As New MySqlCommand
            Dim _Dt As New DataSet
            Dim _Da As New MySqlDataAdapter

            ' Resetting RowCount first stops rows from a previously selected node from
            ' accumulating when the method runs again.
            Grd_MaintenanceParameters.RowCount = 0
            _Cmd = New MySqlCommand("SELECT * FROM items_maintenanceparam WHERE (item_id = @item_id) ORDER BY seq_id", _
                                    Common.conn)
            ' Mid(..., 2) drops the first character of the node name, so a node named "x15"
            ' queries item_id "15".
            _Cmd.Parameters.AddWithValue("@item_id", Mid(Tvw_COA.SelectedNode.Name, 2))
            _Da.SelectCommand = _Cmd
            _Da.Fill(_Dt, "items_maintenanceparam")

            For Each _Row As DataRow In _Dt.Tables(0).Rows
                With Grd_MaintenanceParameters
                    ' The third cell concatenates one letter per status flag equal to 1. For
                    ' example, Status_C=1, Status_R=0 and Status_X=1 give "CX", and all flags at 0
                    ' give an empty string.
                    .Rows.Add(_Row("items_MaintenanceParam_id"), _
                              _Row("Parameter"), _
                              IIf(_Row("Status_C") = 1, "C", "") & _
                              IIf(_Row("Status_R") = 1, "R", "") & _
                              IIf(_Row("Status_X") = 1, "X", ""), _
                              _Row("Unit"), _
                              _Row("seq_id"), _
                              Detail_EditStatus.Original)
                End With
            Next

            With Grd_MaintenanceParameters
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                For Each C As DataGridViewColumn In .Columns
                    ' Disabling header sorting keeps the rows in the seq_id order returned by the
                    ' query.
                    C.SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                ' Only visible columns are auto-sized and realigned, so hidden columns keep their
                ' existing settings.
                For i As Integer = 0 To .ColumnCount - 1
                    If .Columns(i).Visible = True Then
                        .Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                    End If
                Next
            End With
        End If

        '===== [B] POPULATE NATURE OF COMPLAIN =====================================================================
        If NatureOfComplain_Visible = 1 Then
            Dim _Cmd As New MySqlCommand
            Dim _Dt As New DataSet
            Dim _Da As New MySqlDataAdapter

            Grd_NatureOfComplain.RowCount = 0
            _Cmd = New MySqlCommand("SELECT * FROM items_natureofcomplain WHERE (item_id = @item_id) ORDER BY seq_id", _
                                    Common.conn)
            ' The item id is derived the same way as for maintenance parameters, so both grids
            ' always show the same item.
            _Cmd.Parameters.AddWithValue("@item_id", Mid(Tvw_COA.SelectedNode.Name, 2))
            _Da.SelectCommand = _Cmd
            _Da.Fill(_Dt, "items_natureofcomplain")

            For Each _Row As DataRow In _Dt.Tables(0).Rows
                With Grd_NatureOfComplain
                    ' Unlike the parameter grid, these rows carry no status letters, only id,
                    ' name, seq_id and the Original edit status.
                    .Rows.Add(_Row("items_natureOfComplain_id"), _
                              _Row("NatureOfComplain_Name"), _
                              _Row("seq_id"), _
                              Detail_EditStatus.Original)
                End With
            Next

            With Grd_NatureOfComplain
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                For Each C As DataGridViewColumn In .Columns
                    C.SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                For i As Integer = 0 To .ColumnCount - 1
                    If .Columns(i).Visible = True Then
                        .Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                    End If
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' "lock" is the browsing state and "unlock" the editing state. Every control set in one branch
    ''' is set to the opposite in the other, except the two textboxes, which are locked in both. Any
    ''' other Status value leaves the form unchanged.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                Me.SplitContainer1.Panel1.Enabled = True
                Common.LockTextbox(Me.Txt_DisplayId)
                Me.Cmd_SelectGraphicFile.Enabled = False
                Me.Cmd_ClearGraphicFile.Enabled = False
                Common.LockTextbox(Me.Txt_PicFileName)
                Me.Tb_Add.Visible = True
                Me.Tb_Delete.Visible = True
                Me.Tb_Edit.Visible = True
                Me.Tb_Find.Visible = True
                Me.Tb_Revert.Visible = False
                Me.Tb_Save.Visible = False
                Me.Tb_Print.Visible = True

            Case "unlock"
                ' While editing, the first split panel is disabled, and Save and Revert replace
                ' the Add, Delete, Edit, Find and Print actions.
                Me.SplitContainer1.Panel1.Enabled = False
                Common.LockTextbox(Me.Txt_DisplayId)
                Me.Cmd_SelectGraphicFile.Enabled = True
                Me.Cmd_ClearGraphicFile.Enabled = True
                Common.LockTextbox(Me.Txt_PicFileName)
                Me.Tb_Add.Visible = False
                Me.Tb_Delete.Visible = False
                Me.Tb_Edit.Visible = False
                Me.Tb_Find.Visible = False
                Me.Tb_Revert.Visible = True
                Me.Tb_Save.Visible = True
                Me.Tb_Print.Visible = False

        End Select
    End Sub

#End Region

End Class

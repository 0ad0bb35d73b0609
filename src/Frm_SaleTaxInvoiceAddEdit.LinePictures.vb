' Handles picture attachments for invoice detail lines, remembers the form's size and position for
' each user, and fills the item-head lookup. Pictures are stored in a grid, one row per picture,
' keyed by the detail line's id. For editing, that line's pictures are shown in a flow panel; a
' save replaces its grid rows with what the panel holds. A picture's selection is shown by its
' border style, which the click and remove handlers share.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

#Region "Procedure"
    ''' <summary>
    ''' Saves this form's bounds under object 12 for the current voucher type and user. If a row for
    ''' that key exists it is updated, otherwise one is inserted. Right and bottom are always stored
    ''' as 0.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoiceAddEdit_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim SafeUserName As String = Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''")
        Dim Ds_VouchertypeSizeLocation As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=12 and Vouchertype_Id=" & SourceForm.Tag & " and User_Id=(select user_id from users where user_name='" & SafeUserName & "')", "vouchertype_sizelocation")
        If Ds_VouchertypeSizeLocation.Tables(0).Rows.Count > 0 Then
            Dim cmd_Update As New MySqlCommand("update vouchertype_sizelocation set Width=" & Me.Width & ",Height=" & Me.Height & ",Top=" & Me.Top & ",`Left`=" & Me.Left & ",`right`=" & 0 & ",`bottom`=" & 0 & " where object_id=12 and Vouchertype_Id=" & SourceForm.Tag & " and User_Id=(select user_id from users where user_name=@user_name)", conn)
            cmd_Update.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
            cmd_Update.ExecuteNonQuery()
        Else
            Dim cmd_Insert As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@user_name)," & SourceForm.Tag & ",12," & Me.Width & "," & Me.Height & "," & Me.Top & "," & Me.Left & "," & 0 & "," & 0 & ") ", conn)
            cmd_Insert.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
            cmd_Insert.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Each call disposes the first child, which takes it out of the panel, then calls itself
    ''' again, until the panel has no children. Exiting right after the recursive call keeps the
    ''' loop from going on over a collection that has changed.
    ''' </summary>
    Private Sub dispose_FlpPic(ByVal flp As FlowLayoutPanel)
        Dim i As System.Windows.Forms.Control
        For Each i In flp.Controls
            i.Dispose()
            dispose_FlpPic(flp)
            Exit Sub
        Next
    End Sub
    ''' <summary>
    ''' Makes one picture box for each grid row whose saletaxd_id matches. The size follows the
    ''' track bar: a value of 10 gives 85 by 110 pixels.
    ''' </summary>
    Private Sub FillPictureFromGrdToFlp(ByVal Flp As FlowLayoutPanel, ByVal Grd As DataGridView, ByVal SaleTaxD_Id As Integer)
        With Grd
            For i As Integer = 0 To .Rows.Count - 1
                If .Rows(i).Cells("saletaxd_id").Value = SaleTaxD_Id Then
                    Dim a_pic As New PictureBox
                    a_pic.Parent = Flp
                    a_pic.Visible = True
                    a_pic.SizeMode = PictureBoxSizeMode.StretchImage
                    a_pic.Width = 8.5 * trackBarSize.Value
                    a_pic.Height = 11 * trackBarSize.Value
                    ' A cell holds an Image once pictures have been saved from the panel, or raw
                    ' bytes otherwise, which ByteToImage converts.
                    If TypeOf .Rows(i).Cells("picture").Value Is Image Then
                        a_pic.Image = .Rows(i).Cells("picture").Value
                    Else
                        a_pic.Image = ByteToImage(.Rows(i).Cells("picture").Value)
                    End If
                    ' The suffix is the grid row index, so numbers can skip when rows belong to
                    ' other lines.
                    a_pic.Name = "picm_" & i
                    AddHandler a_pic.Click, AddressOf picd_click
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Marks the clicked picture as the only selected one by giving it the Fixed3D border;
    ''' Tb_RemovePicD_Click looks for that border.
    ''' </summary>
    Private Sub picd_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unfocus To Any Previously Focused PictureBoxes And Reset their Border Style
        Dim objItem As Object
        For Each objItem In Flp_PicsD.Controls
            objItem.borderstyle = BorderStyle.None
        Next
        ' Focus Currenty Selected PictureBox
        sender.borderstyle = BorderStyle.Fixed3D
    End Sub
    Private Sub SavePictureFromFlpToGrid(ByVal Flp As FlowLayoutPanel, ByVal Grd As DataGridView, ByVal SaleTaxD_Id As Decimal)
        Dim i As Integer = 0
        With Grd
            ' Walking backwards keeps each removal from shifting a row that is still to be
            ' checked.
            For i = .Rows.Count - 1 To 0 Step -1
                If .Rows(i).Cells("saletaxd_id").Value = SaleTaxD_Id Then
                    .Rows.Remove(.Rows(i))
                End If
            Next
        End With
        ' Appends one row per panel picture, in panel order, holding the Image object itself
        ' rather than bytes.
        For Each ctrl As PictureBox In Flp.Controls
            Dim row As New DataGridViewRow()
            row.CreateCells(Grd)
            ' Rnd gives a value from 0 up to but not including 1 as this row's id.
            row.Cells(Grd.Columns("saletaxpicd_id").Index).Value = Rnd()
            row.Cells(Grd.Columns("saletaxd_id").Index).Value = SaleTaxD_Id
            row.Cells(Grd.Columns("picture").Index).Value = ctrl.Image
            Grd.Rows.Add(row)
        Next
    End Sub
    Private Sub Tb_RemovePicD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_RemovePicD.Click
        Dim objItem As Object
        ' Disposes only the first picture with the selection border.
        For Each objItem In Flp_PicsD.Controls
            If objItem.borderstyle = BorderStyle.Fixed3D Then
                objItem.dispose()
                Exit Sub
            End If
        Next
    End Sub
    Private Sub SlcMultiCombo_ItemHead_Dropdown() Handles SlcMultiCombo_ItemHead.Dropdown
        ' Both selections must be numeric, because they are put straight into the query.
        If IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(SourceForm.Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("SELECT item_id as 'Id', item_name as Name FROM items WHERE items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and items.vouchertype_id in (" & SourceForm.Item_VoucherTypeId & ") and item_name like @item_name " & " and ispostable=0 order by item_name ", conn)
        ' With ItemSearchfromStart = 1 the typed text "abc" becomes "abc%", a prefix match; any
        ' other value gives "%abc%". Apostrophes are removed first.
        cmd.Parameters.AddWithValue("@item_name", IIf(SourceForm.ItemSearchfromStart = 1, "", "%") & Replace(SlcMultiCombo_ItemHead.MyText, "'", "") & "%")
        Dim dt As New Data.DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ItemHead.Table = dt
        SlcMultiCombo_ItemHead.DisplayMember = "id"
        ' Builds the two-entry array of columns shown in the dropdown, Id and then Name.
        Dim LvColumns(-1) As String
        Dim index As Integer = 0
        ReDim Preserve LvColumns(index)
        LvColumns(index) = "Id"
        index = index + 1
        ReDim Preserve LvColumns(index)
        LvColumns(index) = "Name"
        index = index + 1
        SlcMultiCombo_ItemHead.ColumnsToDisplay = LvColumns
    End Sub

#End Region

End Class

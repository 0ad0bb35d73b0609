' Fills the item form's lookup lists on demand, adds and removes read-only overlays, stores and
' loads the item picture, and reverts an edit. Each dropdown handler queries customer_type only
' once both the company and fiscal year selections are numeric. It filters by those two ids and by
' a voucher type id that decides which list is built. A picture chosen or cleared is written at
' once through SavePicture, keyed by the id in Txt_ItemId. GetPicture reads it back through
' ByteToImage. revert_Items uses the shared AddorEdit and Node_BeforeAdd state and reloads the
' record by calling the tree's AfterSelect handler directly.
Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is built when it opens, so it follows the company and fiscal year chosen at that
    ''' moment; if either selection is not numeric, for example nothing chosen yet, the empty Then
    ''' branch leaves the list unchanged.
    ''' </summary>
    Private Sub Cmb_Brand_DropDown(sender As Object, e As EventArgs) Handles Cmb_Brand.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            ' BrandVoucherType_Id selects the brand rows among customer_type lookups, and
            ' ispostable=1 keeps only rows flagged postable; sender is the combo being opened.
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & BrandVoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    ''' <summary>
    ''' Attached to Cmb_Group1Change, and uses the same query shape with Group1VoucherType_Id.
    ''' </summary>
    Private Sub Cmb_Group1_DropDown(sender As Object, e As EventArgs) Handles Cmb_Group1Change.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Group1VoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    Private Sub Cmb_Group2_DropDown(sender As Object, e As EventArgs) Handles Cmb_Group2.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Group2VoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    ''' <summary>
    ''' The only list here ordered by name; the others keep the database's row order.
    ''' </summary>
    Private Sub Cmb_ItemsCategory_DropDown(sender As Object, e As EventArgs) Handles Cmb_ItemsCategory.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CategoryVoucherType_Id & " and ispostable=1 order by customertype_name", "")
        End If
    End Sub
    Private Sub Cmb_Origin_DropDown(sender As Object, e As EventArgs) Handles Cmb_Origin.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & OriginVoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    Private Sub Cmb_Currency_DropDown(sender As Object, e As EventArgs)
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CurrencyVoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other lists it has no ispostable filter, so rows that are not postable are also
    ''' offered.
    ''' </summary>
    Private Sub Cmb_Valuation_DropDown(sender As Object, e As EventArgs) Handles Cmb_Valuation.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            FillComboBox(Cmb_Valuation, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & ValuationVoucherType_Id, "")
        End If
    End Sub
    ''' <summary>
    ''' Disposing a control takes it out of Tab_mainEntry.Controls during the For Each, so after
    ''' each removal the loop is left and the search restarts by recursion; it ends on a pass that
    ''' finds no name containing "ROPanel".
    ''' </summary>
    Private Sub dispose_ROPanel()
        For Each ctrl As Control In Tab_mainEntry.Controls
            If InStr(ctrl.Name, "ROPanel") > 0 Then
                ctrl.Dispose()
                dispose_ROPanel()
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lays a blank label of the panel's size and position over it, in the same parent, so the
    ''' panel beneath is covered; a hidden panel, or a non-numeric company or year, adds nothing.
    ''' </summary>
    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Companies.SelectedValue)) Then
        Else
            If Not tblPanel.Visible Then Exit Sub
            Dim ThisTableLayoutPanel As New TableLayoutPanel
            Dim ThisLabel As New iGreen.Controls.uControls.uLabelX.uLabelX
            ThisLabel.Size = tblPanel.Size
            ThisLabel.Location = tblPanel.Location
            ThisLabel.Parent = tblPanel.Parent
            ThisLabel.Text = ""
            ThisLabel.Name = "ROPanel"
            ThisLabel.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Builds a display-only copy of ThisPanel in cell (c, r) of sender: each visible child becomes
    ''' a centred white-on-dark-magenta label with the child's text, size and location; hidden
    ''' children are left out.
    ''' </summary>
    Private Sub makePanelReadOnly(ByVal ThisPanel As Panel, ByVal sender As Object, ByVal r As Integer, ByVal c As Integer)
        Dim ctr As Integer
        Dim lbl As Label
        Dim controlname As Object
        Dim MyPanel As New Panel

        MyPanel.Size = ThisPanel.Size
        MyPanel.Location = ThisPanel.Location
        ' sender is typed Object, so Add(control, column, row) is bound at run time; the column
        ' argument comes before the row.
        sender.Controls.Add(MyPanel, c, r)

        MyPanel.Visible = ThisPanel.Visible
        MyPanel.Left = ThisPanel.Left
        ' The "ROPanel" name is what dispose_ROPanel looks for when clearing overlays.
        MyPanel.Name = "ROPanel"
        ctr = 0
        For Each controlname In ThisPanel.Controls
            If controlname.visible = True Then
                lbl = New Label
                lbl.AutoSize = False
                lbl.Size = controlname.size
                lbl.Location = controlname.Location
                lbl.TextAlign = ContentAlignment.MiddleCenter

                Dim fnt As New Font("Segoe UI", 10, FontStyle.Regular)

                lbl.Font = fnt
                lbl.BackColor = Color.DarkMagenta
                lbl.Font = fnt
                lbl.ForeColor = Color.White

                lbl.Text = controlname.Text

                MyPanel.Controls.Add(lbl)
            End If
        Next
        MyPanel.BringToFront()
    End Sub
    Private Sub Cmb_Location_DropDown(sender As Object, e As EventArgs) Handles Cmb_Location.DropDown

        If (Not IsNumeric(Cmb_Companies.SelectedValue)) Or (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Then
        Else
            FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where  company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & LocationVoucherType_Id & " and ispostable=1", "")
        End If
    End Sub
    ''' <summary>
    ''' ifnull hands ByteToImage an empty string instead of NULL when the item has no picture;
    ''' StretchImage fits any image to the box.
    ''' </summary>
    Private Sub GetPicture()

        Dim cmd As New MySqlCommand("Select ifnull(picture,'') from items where item_id=" & MyConvertToDecimal(Txt_ItemId.Text), conn)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.Image = ByteToImage(cmd.ExecuteScalar)
    End Sub
    Private Sub SavePicture()
        ' With Picture_Enabled at 0, neither a chosen nor a cleared picture reaches the database.
        If Picture_Enabled = 0 Then Exit Sub
        Dim Fs As FileStream
        Dim binaryData() As Byte
        ' GetTempFileName creates an empty file; both it and the derived name are deleted, so Save
        ' starts with no file at that path.
        Dim TmpPath As String = Path.GetTempFileName
        Dim ImagePath As String = Replace(TmpPath, ".tmp", ".jpg")
        If IO.File.Exists(TmpPath) Then IO.File.Delete(TmpPath)
        If IO.File.Exists(ImagePath) Then IO.File.Delete(ImagePath)
        ' No image means the item's picture column is set to NULL.
        If PictureBox1.Image Is Nothing Then
            Dim ClearCmd As New MySqlCommand("update items set picture = NULL where item_id=@ItemId", conn)
            ClearCmd.Parameters.AddWithValue("@ItemId", MyConvertToDecimal(Txt_ItemId.Text))
            ClearCmd.ExecuteNonQuery()
            Exit Sub
        End If
        Try
            PictureBox1.Image.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png)
            Fs = New FileStream(ImagePath, FileMode.Open, FileAccess.Read)
            ' For a 2048-byte file ReDim gets 2047, giving indexes 0 to 2047, one per byte, and a
            ' single Read fills them.
            Dim numBytes As UInteger = Fs.Length
            ReDim binaryData(numBytes - 1)
            Fs.Read(binaryData, 0, numBytes)
        Finally
            If Fs IsNot Nothing Then Fs.Close()
            If IO.File.Exists(ImagePath) Then IO.File.Delete(ImagePath)
        End Try

        ' ?File is a parameter, so the image bytes go to the database as binary rather than as SQL
        ' text.
        Dim sSql As String = "update items set picture = ?File where item_id=" & MyConvertToDecimal(Txt_ItemId.Text)
        Dim Cmd As New MySqlCommand(sSql, conn)
        Cmd.Parameters.AddWithValue("?File", binaryData)
        Cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' The dialog result is not checked; the Exists test on the returned name decides between
    ''' loading a picture and clearing it, and either way the result is saved immediately.
    ''' </summary>
    Private Sub Cmd_SelectGraphicFile_Click(sender As Object, e As EventArgs) Handles Cmd_SelectGraphicFile.Click
        OpenFileDialog1.ShowDialog()
        Txt_GraphicFileName.Text = OpenFileDialog1.FileName
        If IO.File.Exists(Txt_GraphicFileName.Text) = True Then
            ' The picture is a copy of the file's Bitmap, so the file is not kept open, and the
            ' picture it replaces is released.
            Dim oldImg As Image = PictureBox1.Image
            Using oBitmap As New Bitmap(Txt_GraphicFileName.Text)
                PictureBox1.Image = New Bitmap(oBitmap)
            End Using
            If oldImg IsNot Nothing Then oldImg.Dispose()

        Else
            ' A name that is not an existing file, such as an empty one, leads SavePicture to set
            ' the column to NULL.
            PictureBox1.Image = Nothing
        End If
        SavePicture()

    End Sub

    ''' <summary>
    ''' While Tb_Add is visible, Enter is swallowed here, and KeyPress below swallows every typed
    ''' character, so the description cannot be typed into.
    ''' </summary>
    Private Sub Rtb_Description_KeyDown(sender As Object, e As KeyEventArgs) Handles Rtb_Description.KeyDown
        If e.KeyCode = Keys.Enter And Tb_Add.Visible Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub Rtb_Description_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Rtb_Description.KeyPress
        If Tb_Add.Visible Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Clears the picture on screen and, through SavePicture, in the database unless
    ''' Picture_Enabled is 0.
    ''' </summary>
    Private Sub Cmd_ClearGraphicFile_Click(sender As Object, e As EventArgs) Handles Cmd_ClearGraphicFile.Click
        Txt_GraphicFileName.Text = ""
        PictureBox1.Image = Nothing
        SavePicture()
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        revert_Items()
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_Items()
    End Sub
    Private Sub revert_Items()

        ' Closes any child form in the opening balance tab and locks the fields before the record
        ' is reloaded.
        dispose_Frm_Child(Tab_OpeningBalance)
        SetRecordStatus("lock")
        ' Add moved the selection to the new item's head, or cleared it.
        If AddorEdit = "Add" Then Tvw_COA.SelectedNode = Node_BeforeAdd
        ' An empty value means neither add nor edit is in progress, so the reselect reloads.
        AddorEdit = ""
        ' Passed to Tvw_COA_AfterSelect as its event argument, so the handler receives Nothing
        ' there.
        Dim ctrl As Object = Nothing

        If Not Me.Tvw_COA.SelectedNode Is Nothing Then
            Tvw_COA_AfterSelect(Me, ctrl)
            Me.Tvw_COA.Focus()
        End If

        ' A saved item has an id above zero; for a blank or zero id, for example after reverting
        ' an add with no node reselected, the opening balance, scheme and picture buttons are
        ' hidden.
        If IsNumeric(Txt_ItemId.Text) And MyConvertToDecimal(Txt_ItemId.Text) > 0 Then
            Tb_OpenBal.Visible = True
            Tb_Scheme.Visible = True
            Cmd_SelectGraphicFile.Visible = True
            Cmd_ClearGraphicFile.Visible = True
        Else
            Tb_OpenBal.Visible = False
            Tb_Scheme.Visible = False
            Cmd_SelectGraphicFile.Visible = False
            Cmd_ClearGraphicFile.Visible = False
        End If
        ' Records the revert under the form's Tag.
        Log(Me.Tag, "REVERT", "")
    End Sub


End Class

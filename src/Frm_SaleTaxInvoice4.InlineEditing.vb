' Supports three jobs on the sale-tax invoice form: copying and pasting a transaction, filling the
' attribute drop-downs, and overlaying an editor on a grid cell. Copy and Paste share the
' IdM_Clipboard field rather than the system clipboard. GrdCellEditing reads the current column's
' header text, removes any existing editor held in Panel1, and then builds a free-text box, a
' numeric box or a unit combo over the cell. Entering a row clears UnitComboFilled and updates the
' row counter.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    Private Sub Tb_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Copy.Click
        ' Stores the current transaction id as a number; Paste relies on a zero value meaning that
        ' nothing has been copied.
        IdM_Clipboard = MyConvertToDecimal(Txt_Id.Text)
        MsgBox("Transaction copied to clipboard", MsgBoxStyle.Information)
    End Sub
    Private Sub Tb_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Paste.Click
        If IdM_Clipboard = 0 Then Exit Sub
        ' Reloads the form from the copied id, which is passed as the fourth argument to Fill_All.
        Fill_All(0, 0, 0, IdM_Clipboard, "")
        ' The date is reset after loading, so the pasted transaction carries today's date instead
        ' of the copied one.
        Dt_SaleTax.Value = Now
    End Sub
    Private Sub Cmb_Attrib_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown, ComboBox2.DropDown, ComboBox3.DropDown, ComboBox4.DropDown, ComboBox5.DropDown
        sender.Items.Clear()
        Dim myCon = New MySqlConnection(myConnectionString)
        myCon.Open()

        Dim reader As MySqlDataReader

        ' The last character of the sender's name picks the column, so Cmb_Attrib3 and ComboBox3
        ' both list attrib3. Values come from opening stock and sale detail rows whose items
        ' belong to the selected company and fiscal year.
        Dim dtComp As New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + " FROM (SELECT attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + ",item_id FROM items_opening UNION Select attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & MyConvertToDecimal(Cmb_Company.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " ", conn)

        reader = dtComp.ExecuteReader

        While reader.Read()
            sender.Items.Add(reader(0))
        End While

        reader.Close()
        myCon.Dispose()
        ' Sorted is set after the items are added, so the list shows in alphabetical order.
        sender.Sorted = True
    End Sub
    Private Sub Grd_SaleTax_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_SaleTax.RowEnter
        UnitComboFilled = False
        ' Shows a 1-based position, so row index 4 displays 5.
        Txt_StandingAt.Text = e.RowIndex + 1
    End Sub
    Private Sub GrdCellEditing(ByVal sender As Object)
        ' No editor is shown when there is no current row or when the add/delete/edit toolbar
        ' button is hidden.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_AddDeleteEditD.Visible = False Then Exit Sub


        ' The editor is chosen by header text, so renaming a caption changes which editor that
        ' column gets.
        Select Case Grd_SaleTax.Columns(Grd_SaleTax.CurrentCellAddress.X).HeaderText

            Case LineRemark_Caption, "Group",
                 LineRemark2_Caption, LineRemark3_Caption
                Dispose_Holder(Panel1)
                Contentcontrol_TextBox(sender, False)
            Case Qty_Caption, DiscPrice_Caption,
                 "Disc.%", "Disc. Value",
                 "Disc2.%", "Disc2. Value",
                 Tax_Caption + " %", Tax_Caption + " Value",
            Tax2_Caption + " %", Tax2_Caption + " Value",
            WHT1_Caption + " %", WHT1_Caption + " Value",
            Qty2_Caption, Qty3_Caption, Qty4_Caption
                Dispose_Holder(Panel1)
                Contentcontrol_TextBox(sender, True)
            Case Qty_Caption + " Unit"
                Dispose_Holder(Panel1)
                ' The unit list holds only units of this row's "Item #" whose level is in
                ' VisibleLevels.
                Contentcontrol_ComboBox(sender, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" + VisibleLevels + ") and items_unit.item_id=" & MyConvertToDecimal(Grd_SaleTax.Rows(sender.CurrentCellAddress.Y).Cells("Item #").Value), "")
            Case "Rate Unit" + vbCrLf + "(C)"
                Dispose_Holder(Panel1)
                Contentcontrol_ComboBox(sender, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" + VisibleLevels + ") and items_unit.item_id=" & MyConvertToDecimal(Grd_SaleTax.Rows(sender.CurrentCellAddress.Y).Cells("Item #").Value), "")
            Case Else
                ' Any other column only removes the previous editor.
                Dispose_Holder(Panel1)

        End Select
    End Sub

    Private Sub Contentcontrol_TextBox(ByVal sender As Object, ByVal AllowNumericOnly As Boolean)
        Dim txt As TextBox, holder As New System.Windows.Forms.Panel

        holder.Parent = sender.Parent
        holder.BorderStyle = BorderStyle.None

        ' The panel belongs to the grid's parent, so the grid's own Top and Left are added to the
        ' cell rectangle to place the panel over the cell.
        holder.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top

        holder.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        holder.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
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
        ' The editor starts with the cell's current value.
        txt.Text = Grd_SaleTax.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X).Value
        txt.TextAlign = ToTextAlign(Grd_SaleTax.Columns(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment)
        txt.Focus()
        ' The digit-filtering KeyPress handler is attached only for numeric columns, while the
        ' KeyDown handler is attached to every box.
        If AllowNumericOnly = True Then
            AddHandler txt.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        End If
        AddHandler txt.KeyDown, AddressOf Contentcontrol_TextBox_Keydown


    End Sub

    ''' <summary>
    ''' Any Right variant maps to Right and any Center variant maps to Center; every other value,
    ''' including NotSet, falls back to Left.
    ''' </summary>
    Private Function ToTextAlign(ByVal align As DataGridViewContentAlignment) As HorizontalAlignment
        Select Case align
            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                Return HorizontalAlignment.Right
            Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter
                Return HorizontalAlignment.Center
            Case Else
                Return HorizontalAlignment.Left
        End Select
    End Function
   
End Class

' A dialog that adds or edits one detail line of a recipe, writing it both into the calling form's
' Grd_ReceipesD grid and straight into the items_receipe_d table. The caller sets SourceForm and
' the window title. The title, compared with "Add New " or "Edit " plus SourceForm.Text plus "
' Receipe", picks the mode both in Load and in Cmd_Ok_Click. The drop-downs cascade: the company
' and fiscal year chosen on SourceForm bound every list, voucher type narrows categories and
' articles, category narrows articles, and the chosen article narrows units. The
' SelectedIndexChanged handlers clear the lower choices whenever a higher one changes.
Imports MySql.Data.MySqlClient

Public Class Frm_ItemsReceipeAddEditD
    Dim AddorEdit As String
    ''' <summary>
    ''' Must be set before the form loads, since Load and every drop-down handler read SourceForm
    ''' without a Nothing check.
    ''' </summary>
    Public SourceForm As Frm_Items2
    ''' <summary>
    ''' MyWidth and MyHeight keep the designer size taken in HandleCreated, so Load can restore it
    ''' once the controls are filled.
    ''' </summary>
    Private MyWidth
    Private MyHeight


    ''' <summary>
    ''' Shrinks the form to zero size as soon as its handle exists, so it is not seen at full size
    ''' while Load fills it; the last two lines of Load put the saved size back.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        MyWidth = Me.Width
        MyHeight = Me.Height
        Me.Width = 0
        Me.Height = 0
    End Sub

    Private Sub Frm_ItemsAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_PContractAddEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Unit_Visible of 1 gives the unit column a width of 70 and shows the combo; any other
        ' value collapses that column to 0 and hides it. The column is only resized when
        ' GetPositionFromControl finds Cmb_Units in Tlp1 (column >= 0).
        If SourceForm.Unit_Visible = 1 Then
            If Tlp1.GetPositionFromControl(Cmb_Units).Column >= 0 Then
                Me.Tlp1.ColumnStyles(Me.Tlp1.GetPositionFromControl(Cmb_Units).Column).Width = 70
            End If
            Cmb_Units.Visible = True
        Else
            If Tlp1.GetPositionFromControl(Cmb_Units).Column >= 0 Then
                Me.Tlp1.ColumnStyles(Me.Tlp1.GetPositionFromControl(Cmb_Units).Column).Width = 0
            End If
            Cmb_Units.Visible = False
        End If

        ' Add mode blanks the inputs; Cmb_Units picks its first item if it already has any, else
        ' no item.
        If Me.Text = "Add New " & SourceForm.Text & " Receipe" Then
            Me.Cmb_VoucherType.SelectedIndex = -1
            Me.Cmb_ItemCategory.SelectedIndex = -1
            SlcMultiCombo_Article.MyId = ""
            SlcMultiCombo_Article.MyText = ""
            Txt_Qty.Text = 0
            If Cmb_Units.Items.Count = 0 Then
                Cmb_Units.SelectedIndex = -1
            Else
                Cmb_Units.SelectedIndex = 0
            End If
        ElseIf Me.Text = "Edit " & SourceForm.Text & " Receipe" Then
            With SourceForm
                SlcMultiCombo_Article.MyId = .Grd_ReceipesD.Rows(.Grd_ReceipesD.CurrentCellAddress.Y).Cells(2).Value
                SlcMultiCombo_Article.MyText = .Grd_ReceipesD.Rows(.Grd_ReceipesD.CurrentCellAddress.Y).Cells(3).Value
                Txt_Qty.Text = .Grd_ReceipesD.Rows(.Grd_ReceipesD.CurrentCellAddress.Y).Cells(4).Value
                Common.FillComboBox(Cmb_Units, "units", "units.unit_id", "units.unit_name", "", "")
                Common.ShowComboText(Cmb_Units, .Grd_ReceipesD.Rows(.Grd_ReceipesD.CurrentCellAddress.Y).Cells(5).Value)
            End With
        End If
        Me.Width = MyWidth
        Me.Height = MyHeight
    End Sub
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        Dim Fields(2, 5) As String
        Dim Values, Update_Values
        ' Nothing is saved and the dialog stays open while the quantity or unit text is empty.
        If Me.Txt_Qty.Text = "" Or Me.Cmb_Units.Text = "" Then
            Exit Sub
        End If
        ' A title matching neither mode skips both branches, but the dialog still shows Panel_OB
        ' and closes.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text & " Receipe"
                With SourceForm.Grd_ReceipesD
                    ' The new row goes at the end: cell 0 is the next free id, cell 1 the id of
                    ' the current Grd_ReceipesM row, cells 5 and 6 the unit id and name, cell 7
                    ' the row index as sequence and cell 8 the Inserted status. With 3 rows
                    ' already present, the new row has index 3 and gets sequence 3.
                    .Rows.Add()
                    Dim MaxId As Integer = Common.NextAvailableID("items_receipe_d", "items_receiped_id", "")
                    .Rows(.Rows.Count - 1).Cells(0).Value = MaxId
                    .Rows(.Rows.Count - 1).Cells(1).Value = SourceForm.Grd_ReceipesM.Rows(SourceForm.Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value
                    .Rows(.Rows.Count - 1).Cells(2).Value = SlcMultiCombo_Article.MyId
                    .Rows(.Rows.Count - 1).Cells(3).Value = SlcMultiCombo_Article.MyText
                    .Rows(.Rows.Count - 1).Cells(4).Value = Txt_Qty.Text
                    .Rows(.Rows.Count - 1).Cells(5).Value = Cmb_Units.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(6).Value = Cmb_Units.Text
                    .Rows(.Rows.Count - 1).Cells(7).Value = .Rows.Count - 1
                    .Rows(.Rows.Count - 1).Cells(8).Value = Common.Detail_EditStatus.Inserted
                End With
                ' The insert reads its values back from the row just filled, so the grid and the
                ' table hold the same id, master id and sequence.
                Dim DG1 As DataGridViewRow = SourceForm.Grd_ReceipesD.Rows(SourceForm.Grd_ReceipesD.Rows.Count - 1)
                Fields = New String(2, 5) {}
                Fields(0, 0) = "items_receipem_id"
                Fields(1, 0) = DG1.Cells(1).Value
                Fields(0, 1) = "item_id"
                Fields(1, 1) = DG1.Cells(2).Value
                Fields(0, 2) = "qty"
                Fields(1, 2) = DG1.Cells(4).Value
                Fields(0, 3) = "qty_unitid"
                Fields(1, 3) = DG1.Cells(5).Value
                Fields(0, 4) = "seq_id"
                Fields(1, 4) = SourceForm.Grd_ReceipesD.Rows.Count - 1
                ' The table has no auto-increment id, so the grid row's id is written with it.
                Fields(0, 5) = "items_receiped_id"
                Fields(1, 5) = DG1.Cells(0).Value
                Values = ""
                Update_Values = ""
                ' For six fields this builds "items_receipem_id,item_id,qty,qty_unitid,seq_id,items_receiped_id"
                ' and "@p0,...,@p5". Names and parameters keep the same index order.
                For c = 0 To 5
                    Values = Values & IIf(Values = "", "", ",") & Fields(0, c)
                    Update_Values = Update_Values & IIf(Update_Values = "", "", ",") & "@p" & c
                Next
                ' Each value is bound as @p0 to @p5 in the same index order as the column names.
                Dim acmd As New MySqlCommand("insert into items_receipe_d (" & Values & ") values (" & Update_Values & ")", Common.conn)
                For c = 0 To 5
                    acmd.Parameters.AddWithValue("@p" & c, Fields(1, c))
                Next
                acmd.ExecuteNonQuery()
            Case "Edit " & SourceForm.Text & " Receipe"
                ' Edit rewrites the current row in place, marks it Edited and sets its sequence to
                ' that row's index.
                With SourceForm.Grd_ReceipesD
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = SlcMultiCombo_Article.MyId
                    .Rows(.CurrentCellAddress.Y).Cells(3).Value = SlcMultiCombo_Article.MyText
                    .Rows(.CurrentCellAddress.Y).Cells(4).Value = Txt_Qty.Text
                    .Rows(.CurrentCellAddress.Y).Cells(5).Value = Cmb_Units.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(6).Value = Cmb_Units.Text
                    .Rows(.CurrentCellAddress.Y).Cells(7).Value = .CurrentCellAddress.Y
                    .Rows(.CurrentCellAddress.Y).Cells(8).Value = Common.Detail_EditStatus.Edited
                End With
                Dim DG1 As DataGridViewRow = SourceForm.Grd_ReceipesD.Rows(SourceForm.Grd_ReceipesD.CurrentCellAddress.Y)
                ' Slots 0 and 5 stay unused, and both loops run from 1 to 4, so only item_id, qty,
                ' qty_unitid and seq_id change. The SET text built is
                ' "item_id=@p1,qty=@p2,qty_unitid=@p3,seq_id=@p4".
                Fields = New String(2, 5) {}
                Fields(0, 1) = "item_id"
                Fields(1, 1) = DG1.Cells(2).Value
                Fields(0, 2) = "qty"
                Fields(1, 2) = DG1.Cells(4).Value
                Fields(0, 3) = "qty_unitid"
                Fields(1, 3) = DG1.Cells(5).Value
                Fields(0, 4) = "seq_id"
                Fields(1, 4) = SourceForm.Grd_ReceipesD.CurrentCellAddress.Y
                Update_Values = ""
                For c = 1 To 4
                    Update_Values = Update_Values & IIf(Update_Values = "", "", ",") & Fields(0, c) & "=@p" & c
                Next
                ' The row is matched by the id held in cell 0 of the current grid row; the master
                ' id is left as it is.
                Dim acmd As New MySqlCommand("update items_receipe_d set " & Update_Values & " where items_receiped_id=@id", Common.conn)
                For c = 1 To 4
                    acmd.Parameters.AddWithValue("@p" & c, Fields(1, c))
                Next
                acmd.Parameters.AddWithValue("@id", SourceForm.Grd_ReceipesD.Rows(SourceForm.Grd_ReceipesD.CurrentCellAddress.Y).Cells(0).Value)
                acmd.ExecuteNonQuery()
        End Select
        ' After either mode, the source form's Panel_OB is shown and the dialog is disposed.
        SourceForm.Panel_OB.Visible = True
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Accepts only digits, the dot and backspace (character code 8); every other key is marked
    ''' handled, so it never reaches the text box.
    ''' </summary>
    Private Sub Txt_qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedChars As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then Return 'allow backspace
        If allowedChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the same filter as the quantity key handler.
    ''' </summary>
    Private Sub Txt_Rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedChars As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then Return 'allow backspace
        If allowedChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub


    Public Sub Cmb_VoucherType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_VoucherType.DropDown
        ' The list is left as it is unless both the company and the fiscal year on SourceForm have
        ' numeric values.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Companies.SelectedValue) Then
            Exit Sub
        End If
        Dim acmd As MySqlCommand
        ' Voucher types come through vouchertype_item rows for the chosen company and fiscal year.
        ' The DataSet table is named "vouchertype", so the display and value members are written
        ' as "vouchertype.column".
        acmd = New MySqlCommand("SELECT vouchertype.vouchertype_id,vouchertype.vouchertype_name FROM vouchertype inner join vouchertype_item on vouchertype.vouchertype_id=vouchertype_item.vouchertype_id and vouchertype_item.Company_Id=" & SourceForm.Cmb_Companies.SelectedValue & " and vouchertype_item.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue, Common.conn)
        Dim ds As DataSet = New DataSet
        Dim DataAdapter1 As MySqlDataAdapter = New MySqlDataAdapter
        DataAdapter1.SelectCommand = acmd
        DataAdapter1.Fill(ds, "vouchertype")
        Me.Cmb_VoucherType.DataSource = ds
        Me.Cmb_VoucherType.DisplayMember = "vouchertype.vouchertype_name"
        Me.Cmb_VoucherType.ValueMember = "vouchertype.vouchertype_id"
    End Sub
    ''' <summary>
    ''' Choosing an article resets the quantity to 0 and refills the units by calling the units
    ''' drop-down handler directly.
    ''' </summary>
    Private Sub SlcMultiCombo_Article_AfterSelectEvent() Handles SlcMultiCombo_Article.AfterSelectEvent
        Txt_Qty.Text = 0
        Cmb_Units.Items.Clear()
        Cmb_Units_DropDown(Me, Nothing)

    End Sub
    Private Sub SlcMultiCombo_Article_Dropdown() Handles SlcMultiCombo_Article.Dropdown
        ' The article search needs a numeric company, fiscal year and voucher type; the category
        ' filter is only added when one is chosen.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_VoucherType.SelectedValue) Then
            Exit Sub
        End If

        Dim acmd As MySqlCommand
        ' The text typed in the combo is matched anywhere in item_name after single quotes are
        ' removed, so typing "O'Neil" searches for '%ONeil%'. The "#" column holds item_id and is
        ' the display member.
        acmd = New MySqlCommand("SELECT item_id as '#', item_name as Name, display_id as Id FROM items WHERE  items.companies_id=" & SourceForm.Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & IIf(IsNumeric(Cmb_VoucherType.SelectedValue), " and vouchertype_id = " & Cmb_VoucherType.SelectedValue, "") & IIf(IsNumeric(Cmb_ItemCategory.SelectedValue), " and itemscategory_id = " & Cmb_ItemCategory.SelectedValue, "") & " and item_name like '%" & Replace(SlcMultiCombo_Article.MyText, "'", "") & "%' order by item_name", Common.conn)
        Dim st As DataTable = New DataTable
        Dim DataAdapter1 As MySqlDataAdapter = New MySqlDataAdapter
        DataAdapter1.SelectCommand = acmd
        DataAdapter1.Fill(st)
        SlcMultiCombo_Article.Table = st
        SlcMultiCombo_Article.DisplayMember = "#"
        SlcMultiCombo_Article.ColumnsToDisplay = {"#", "Name", "Id"}
    End Sub
    Private Sub Cmb_ItemCategory_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ItemCategory.DropDown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Companies.SelectedValue) Then
            Exit Sub
        End If
        Dim acmd As MySqlCommand
        ' Categories are the customer_type rows whose id is used as itemscategory_id by items of
        ' the chosen company and year, narrowed by voucher type when one is selected.
        acmd = New MySqlCommand("select customer_type.customertype_id, customer_type.customertype_name from customer_type where customertype_id in (SELECT distinct items.itemscategory_id from items where items.Companies_Id=" & SourceForm.Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & IIf(IsNumeric(Cmb_VoucherType.SelectedValue), " and items.VoucherType_Id=" & Cmb_VoucherType.SelectedValue, "") & ")", Common.conn)
        Dim ds As DataSet = New DataSet
        Dim DataAdapter1 As MySqlDataAdapter = New MySqlDataAdapter
        DataAdapter1.SelectCommand = acmd
        DataAdapter1.Fill(ds, "customer_type")
        Me.Cmb_ItemCategory.DataSource = ds
        Me.Cmb_ItemCategory.DisplayMember = "customer_type.customertype_name"
        Me.Cmb_ItemCategory.ValueMember = "customer_type.customertype_id"
    End Sub

    Private Sub Cmb_Units_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.DropDown
        ' Units are only listed when a numeric unit is selected on SourceForm's own Cmb_Units;
        ' otherwise the user is asked to set it on that entry page.
        If IsNumeric(SourceForm.Cmb_Units.SelectedValue) Then
            ' The list holds the units whose equalunit_id is the chosen article's unit_id; the
            ' article id goes through Common.MyConvertToDecimal before it is put into the SQL.
            Common.FillComboBox(Cmb_Units, "units", "units.unit_id", "units.unit_name", " where equalunit_id=(select unit_id from items where item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Article.MyId) & ")", "")
        Else
            MsgBox("Please select the Unit in " & SourceForm.Txt_Name.Text & "'s Entry-Page")
        End If
    End Sub
    ''' <summary>
    ''' A new voucher type clears the category list and, through them, the article, quantity and
    ''' units that depended on it.
    ''' </summary>
    Private Sub Cmb_VoucherType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_VoucherType.SelectedIndexChanged
        Cmb_ItemCategory.DataSource = Nothing
        Cmb_ItemCategory.Items.Clear()
        SlcMultiCombo_Article.MyId = ""
        SlcMultiCombo_Article.MyText = ""
        Txt_Qty.Text = 0
        Cmb_Units.Items.Clear()
    End Sub

    ''' <summary>
    ''' A new category clears the article, quantity and units, since the article list depends on the
    ''' category.
    ''' </summary>
    Private Sub Cmb_ItemCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ItemCategory.SelectedIndexChanged
        SlcMultiCombo_Article.MyId = ""
        SlcMultiCombo_Article.MyText = ""
        Txt_Qty.Text = 0
        Cmb_Units.Items.Clear()
    End Sub


End Class

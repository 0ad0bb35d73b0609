' Edits one item's quantities on the parent sale tax invoice as a matrix, with one row per color,
' one column per size and a final total row, then writes each non-zero cell back to
' SourceForm.Grd_SaleTax as a separate invoice line. On Shown it resets the matrix and default
' locations, applies the parent's visibility settings, and in edit mode rebuilds the matrix for
' the current line's item and fills it from every parent line with that item. Choosing an item
' rebuilds the matrix from the database. Cells are typed into through a TextBox overlaid on the
' cell, whose changes are copied into the cell and re-totalled as they happen. Saving turns each
' positive cell into a parent line, after first removing the item's old lines when editing; the
' Col and Row fields carry GetNextVisibleCell's result back to the key handler.
Imports MySql.Data.MySqlClient

Public Class Frm_SaleTaxInvoiceAddEdit4_SizeColor
    Dim AddorEdit As String
    ''' <summary>
    ''' Must be assigned before the form is shown, because Blank_All, the Shown handler and every
    ''' query read its captions, combos and voucher type ids.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice4
    ''' <summary>
    ''' Col and Row are the output of GetNextVisibleCell and are read by the key handler straight
    ''' after each call.
    ''' </summary>
    Dim Col As Integer
    Dim Row As Integer

    ''' <summary>
    ''' Blank_All runs first, so the matrix starts with only its label column and the location
    ''' combos hold their defaults before the edit path overwrites them with the current line's
    ''' values.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoiceAddEdit3_SizeColor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Blank_All()
        With Me.SourceForm
            Me.Lbl_FromLocation.Text = .FromLocationD_Caption
            Me.Lbl_ToLocation.Text = .ToLocationD_Caption

            ' A visibility flag of 1 shows the label and combo; any other value hides both.
            Me.Lbl_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            Me.SlcMultiCombo_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            Me.Lbl_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            Me.SlcMultiCombo_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            ' GetPositionFromControl gives row -1 when the combo is not a child of the layout
            ' panel, so that case is skipped. Otherwise the hidden location's row is collapsed to
            ' height 0 so it leaves no gap.
            If Tlp_Locations.GetPositionFromControl(Me.SlcMultiCombo_FromLocation).Row >= 0 And .FromLocationD_Visible = 0 Then
                Tlp_Locations.RowStyles(Tlp_Locations.GetPositionFromControl(Me.SlcMultiCombo_FromLocation).Row).Height = 0
            End If
            If Tlp_Locations.GetPositionFromControl(Me.SlcMultiCombo_ToLocation).Row >= 0 And .ToLocationD_Visible = 0 Then
                Tlp_Locations.RowStyles(Tlp_Locations.GetPositionFromControl(Me.SlcMultiCombo_ToLocation).Row).Height = 0
            End If

            ' Amount is quantity times rate (see update_totals), so hiding the rate hides the
            ' amount as well.
            If SourceForm.RateColumnVisible = 0 Then
                Lbl_Rate.Visible = False
                Txt_Rate.Visible = False
                Lbl_Amount.Visible = False
                Txt_Amount.Visible = False
            End If
        End With

        ' Edit mode is recognised only by the window title equalling "Edit " plus the parent
        ' form's title; Cmd_SaveNew later switches it to the "Add New " title.
        If Me.Text = "Edit " & Me.SourceForm.Text Then
            With SourceForm.Grd_SaleTax
                SlcMultiCombo_FromLocation.MyId = .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value
                SlcMultiCombo_FromLocation.MyText = .Rows(.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value
                SlcMultiCombo_ToLocation.MyId = .Rows(.CurrentCellAddress.Y).Cells("To Location #").Value
                SlcMultiCombo_ToLocation.MyText = .Rows(.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value
                SlcMultiCombo_Item.MyId = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
                SlcMultiCombo_Item.MyText = .Rows(.CurrentCellAddress.Y).Cells("Item / Product Name").Value
                ' Called directly, not through the combo's event, to build the size columns and
                ' color rows before quantities are placed in them. The rate it loads is replaced
                ' on the next line by the line's own discounted price.
                SlcMultiCombo_Item_AfterSelectEvent()
                Txt_Rate.Text = .Rows(.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value


                Dim R As Integer
                Dim cC As Integer
                Dim R1 As Integer

                ' Scans every parent row with the same Item # as the current row. A row lands in
                ' the cell whose column Tag equals its Size_Id and whose first cell Tag equals its
                ' Color_Id. For example, a parent row with Size_Id 7, Color_Id 3 and Qty 5 puts 5
                ' in the color-3 row under the size-7 column. Column 0 holds the color names, so
                ' matching starts at column 1.
                For R = 0 To .RowCount - 1
                    If .Rows(R).Cells("Item #").Value = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value Then
                        For R1 = 0 To Grd_Items_SizeColor.RowCount - 1
                            For cC = 1 To Grd_Items_SizeColor.ColumnCount - 1
                                If Grd_Items_SizeColor.Columns(cC).Tag = .Rows(R).Cells("Size_Id").Value And _
                                    Grd_Items_SizeColor.Rows(R1).Cells(0).Tag = .Rows(R).Cells("Color_Id").Value Then
                                    Grd_Items_SizeColor.Rows(R1).Cells(cC).Value = .Rows(R).Cells("Qty").Value
                                    ' The cell Tag keeps the parent line's Trans #, and the cell
                                    ' Value keeps its Qty.
                                    Grd_Items_SizeColor.Rows(R1).Cells(cC).Tag = .Rows(R).Cells("Trans #").Value
                                End If
                            Next
                        Next

                    End If
                Next
            End With
        End If
        ' With only the label column present, both loops in update_totals are empty, so this does
        ' nothing before an item is chosen.
        update_totals()
    End Sub

    ''' <summary>
    ''' Loads the item's rate and rebuilds the matrix as column 0 for the color names, then one
    ''' column per size, one row per color, and a final total row. Clearing columns and rows first
    ''' throws away any quantities already typed for the previous item.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Dim ds_items_byitem As DataSet = ItemDataSet("select * from items_sizes where item_id=@ItemId", "items_sizes")
        ' The rate comes from the first items_sizes row returned. When the item has no such rows
        ' the rate box keeps its current text.
        If ds_items_byitem.Tables(0).Rows.Count > 0 Then
            Txt_Rate.Text = Common.MyConvertToCurrency_X(ds_items_byitem.Tables(0).Rows(0)("discounted_price"), Me.SourceForm.Decimals)
        End If

        Grd_Items_SizeColor.ColumnCount = 0
        Grd_Items_SizeColor.RowCount = 0
        Grd_Items_SizeColor.RowHeadersVisible = False
        Grd_Items_SizeColor.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        CreateTextBoxCol(Grd_Items_SizeColor, "Colors / Sizes", True, 0)
        Grd_Items_SizeColor.Columns("Colors / Sizes").Width = 200
        ' Sizes are customer_type entries of the size voucher type for the parent's company and
        ' fiscal year, limited to the size ids listed for this item in items_sizes.
        Dim ds_Sizes As DataSet = ItemDataSet("select * from customer_type where vouchertype_id=" & SourceForm.Size_VoucherTypeId & " and company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                   " and customertype_id in (select size_id from items_sizes where item_id=@ItemId)", "customer_type")

        For R As Integer = 0 To ds_Sizes.Tables(0).Rows.Count - 1
            ' The size id goes in as the column's tag argument; the edit path matches Size_Id
            ' against Columns(c).Tag, and InsertItemIntoMasterGrid writes that Tag out as Size_id.
            CreateTextBoxCol(Grd_Items_SizeColor, ds_Sizes.Tables(0).Rows(R)("customertype_name"), True, ds_Sizes.Tables(0).Rows(R)("customertype_Id"))
            Grd_Items_SizeColor.Columns(ds_Sizes.Tables(0).Rows(R)("customertype_name")).Width = 50
            Grd_Items_SizeColor.Columns(ds_Sizes.Tables(0).Rows(R)("customertype_name")).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Dim ds_colors As DataSet = ItemDataSet("select * from customer_type where vouchertype_id=" & SourceForm.color_vouchertypeid & " and company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                    " and customertype_id in (select color_id from items_colors where item_id=@ItemId)", "customer_type")
        ' Each color becomes a row whose first cell shows the name and carries the color id in its
        ' Tag, which the save path copies to the parent's Color_id.
        For W As Integer = 0 To ds_colors.Tables(0).Rows.Count - 1

            Dim Dgr As New DataGridViewRow
            Dgr.CreateCells(Me.Grd_Items_SizeColor)
            Dgr.Cells(0).Value = ds_colors.Tables(0).Rows(W)("customertype_name")
            Dgr.Cells(0).Tag = ds_colors.Tables(0).Rows(W)("customertype_id")

            Grd_Items_SizeColor.Rows.Add(Dgr)

        Next
        Me.Grd_Items_SizeColor.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        ' The total row is kept last. GrdCellEditing refuses to edit it, the save loops stop one
        ' row before it, and update_totals writes the sums into it.
        Dim TotalRow As New DataGridViewRow
        TotalRow.CreateCells(Me.Grd_Items_SizeColor)
        TotalRow.Cells(0).Value = "T O T A L"
        Me.Grd_Items_SizeColor.Rows.Add(TotalRow)

        Me.Grd_Items_SizeColor.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub
    Private Function ItemDataSet(ByVal Sql As String, ByVal TableName As String) As DataSet
        Dim Command As MySqlCommand = New MySqlCommand(Sql, conn)
        Command.Parameters.AddWithValue("@ItemId", SlcMultiCombo_Item.MyId)
        Dim Ds As DataSet = New DataSet()
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter(Command)
        Da.Fill(Ds, TableName)
        Return Ds
    End Function
    ''' <summary>
    ''' Lists items for the item combo. It returns without filling anything unless both the parent's
    ''' fiscal year and company selections are numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub

        ' The self-join on items gives each item's head name, and the left join keeps items
        ' without a head, whose Head is null. An item matches when its name or its head's name
        ' contains the typed text, or its ref equals it exactly. Item_VoucherTypeId is placed
        ' inside IN (...), so it may hold a comma-separated list.
        Dim Command As MySqlCommand = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name, item_heads.item_name as Head " & _
                                                       " FROM items  " & _
                                                       " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                                       " WHERE   " & _
                                                       "items.active=1 and items.ispostable=1" & _
                                                       " and items.vouchertype_Id in (" & SourceForm.Item_VoucherTypeId & ") " & _
                                                       " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                       " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue & _
                                                       " and (items.item_name like @SearchLike" & _
                                                       " or items.ref = @Search" & _
                                                       " or  item_heads.item_name like @SearchLike ) " & _
                                                       "order by items.item_name", conn)
        ' Single quotes are stripped from the typed text. For example, typing shirt binds
        ' "%shirt%" for the name searches and "shirt" for the ref comparison.
        Command.Parameters.AddWithValue("@SearchLike", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Command.Parameters.AddWithValue("@Search", Replace(SlcMultiCombo_Item.MyText, "'", ""))
        Dim Data_Table As DataTable = New DataTable()
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter()
        Da.SelectCommand = Command
        Da.Fill(Data_Table)
        Me.SlcMultiCombo_Item.Table = Data_Table
        Me.SlcMultiCombo_Item.DisplayMember = "id"

        ' The column list is grown one slot at a time with ReDim Preserve, giving Id, Name and
        ' Head in that order.
        Dim colstoshowstring() As String = {}
        Dim X As Integer = 0
        ReDim Preserve colstoshowstring(X)
        colstoshowstring(X) = "Id" : X = X + 1
        ReDim Preserve colstoshowstring(X)
        colstoshowstring(X) = "Name" : X = X + 1
        ReDim Preserve colstoshowstring(X)
        colstoshowstring(X) = "Head" : X = X + 1
        Me.SlcMultiCombo_Item.ColumnsToDisplay = colstoshowstring
    End Sub
    Private Sub Grd_Items_SizeColor_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Items_SizeColor.CellEnter
        GrdCellEditing()
    End Sub
    ''' <summary>
    ''' Places the overlay TextBox only on size cells (column above 0) and not on the last row,
    ''' which holds the totals. Any earlier overlay is disposed first so that only one exists; a
    ''' current row of -1 means no cell is current.
    ''' </summary>
    Private Sub GrdCellEditing()
        If Me.Grd_Items_SizeColor.CurrentCellAddress.Y < 0 Then Exit Sub
        If Me.Grd_Items_SizeColor.CurrentCellAddress.X > 0 And Me.Grd_Items_SizeColor.CurrentCellAddress.Y <> Me.Grd_Items_SizeColor.Rows.Count - 1 Then
            Dispose_Holder(Me)
            Contentcontrol_TextBox(Me.Grd_Items_SizeColor, True)
        End If
    End Sub
    ''' <summary>
    ''' The panel is a child of the grid's parent and is positioned from the cell's rectangle, which
    ''' is in grid coordinates, plus the grid's own Top and Left. This lines it up only while the
    ''' grid and the panel share that parent.
    ''' </summary>
    Private Sub Contentcontrol_TextBox(ByVal sender As Object, ByVal AllowNumericOnly As Boolean)
        Dim panel_holder As New Panel()
        panel_holder.Parent = sender.Parent
        'Set its containing panel properties
        panel_holder.BorderStyle = BorderStyle.None ' Just in case it has borders
        panel_holder.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        panel_holder.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        panel_holder.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
        panel_holder.Visible = True
        ' The name must contain "Holder", because Dispose_Holder removes overlays by that text.
        panel_holder.Name = "Holder_TxtBox"
        panel_holder.BringToFront()

        'This is the control to be drawn inside the cell
        Dim TB As New TextBox()
        TB.Parent = panel_holder
        TB.BorderStyle = BorderStyle.None ' to avoid border being displayed 2 times

        'Setup the textbox properties to match
        TB.Top = 0
        TB.Left = 0
        TB.Size = panel_holder.Size
        TB.Visible = True
        TB.BringToFront()
        ' Starts from the cell's current value, read from Grd_Items_SizeColor rather than from
        ' sender.
        TB.Text = Grd_Items_SizeColor.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X).Value
        TB.TextAlign = HorizontalAlignment.Center
        TB.Focus()
        ' The digit filter is attached only when requested. Navigation and live copy-back are
        ' attached in every case.
        If AllowNumericOnly Then
            AddHandler TB.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        End If
        AddHandler TB.KeyDown, AddressOf Contentcontrol_TextBox_Keydown
        AddHandler TB.TextChanged, AddressOf ContentControl_TextChanged
    End Sub
    ''' <summary>
    ''' Each navigation key copies the text into the cell, removes the overlay, moves the current
    ''' cell and refocuses the grid. Moving the current cell raises CellEnter, which opens a new
    ''' overlay if the target is an editable size cell.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim start As Integer
        Dim Line As Integer
        Dim DistfromLineStart As Integer

        ' Up moves one row up from any row below the first.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X).Value = sender.text
            Dispose_Holder(Me)
            If Me.Grd_Items_SizeColor.CurrentCellAddress.Y > 0 Then
                Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y - 1).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X)
            Else
                If Me.Grd_Items_SizeColor.CurrentCellAddress.Y = Me.Grd_Items_SizeColor.RowCount - 1 Then
                    Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y - 2).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X)
                End If
            End If
            Me.Grd_Items_SizeColor.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X).Value = sender.text
            Dispose_Holder(Me)
            If Me.Grd_Items_SizeColor.CurrentCellAddress.Y > 0 And Me.Grd_Items_SizeColor.CurrentCellAddress.Y < Me.Grd_Items_SizeColor.RowCount - 1 Then
                Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y + 1).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X)
            Else
                If Me.Grd_Items_SizeColor.CurrentCellAddress.Y = 0 Then
                    Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(1).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X)
                End If
            End If
            Me.Grd_Items_SizeColor.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            If Me.Grd_Items_SizeColor.CurrentCellAddress.X > 0 Then
                start = sender.SelectionStart
                Line = sender.GetLineFromCharIndex(start)
                DistfromLineStart = start - sender.GetFirstCharIndexFromLine(Line)
                If DistfromLineStart = 0 Then
                    e.Handled = True
                    Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X).Value = sender.text
                    Dispose_Holder(Me)
                    ' GetNextVisibleCell returns its answer in the Row and Col fields, which the
                    ' next line uses.
                    GetNextVisibleCell(Me.Grd_Items_SizeColor, Me.Grd_Items_SizeColor.CurrentCellAddress.X, Me.Grd_Items_SizeColor.CurrentCellAddress.Y, -1)
                    Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(Row).Cells(Col)
                    Me.Grd_Items_SizeColor.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Me.Grd_Items_SizeColor.CurrentCellAddress.X < Me.Grd_Items_SizeColor.ColumnCount - 1 Then
                start = sender.SelectionStart
                Line = sender.GetLineFromCharIndex(start)
                DistfromLineStart = start - sender.GetFirstCharIndexFromLine(Line)
                If start = Len(sender.Text) Then
                    e.Handled = True
                    Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.CurrentCellAddress.Y).Cells(Me.Grd_Items_SizeColor.CurrentCellAddress.X).Value = sender.text
                    Dispose_Holder(Me)
                    GetNextVisibleCell(Me.Grd_Items_SizeColor, Me.Grd_Items_SizeColor.CurrentCellAddress.X, Me.Grd_Items_SizeColor.CurrentCellAddress.Y, 1)
                    Me.Grd_Items_SizeColor.CurrentCell = Me.Grd_Items_SizeColor.Rows(Row).Cells(Col)
                    Me.Grd_Items_SizeColor.Focus()

                End If
            End If

        ElseIf e.KeyCode = Keys.Escape Then
            Dispose_Holder(Me)
            Me.Grd_Items_SizeColor.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Lets through digits, "." and Backspace, whose character code equals Keys.Back (8). Every
    ''' other key character is swallowed by setting Handled.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim CharList As String
        CharList = "0123456789."
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf CharList.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Copies each edit into the current cell and recomputes the totals, so the total row and the
    ''' amount follow the typing.
    ''' </summary>
    Private Sub ContentControl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Grd_Items_SizeColor.Rows(Grd_Items_SizeColor.CurrentCellAddress.Y).Cells(Grd_Items_SizeColor.CurrentCellAddress.X).Value = sender.Text
        update_totals()
    End Sub
    ''' <summary>
    ''' Moves one column by stepp, clamps row and column into the grid, and recurses until it
    ''' reaches a visible column whose width is not 0. Going left onto column 0 instead wraps to the
    ''' last column of the previous row, or of row 0 when already on row 0. For example, Left from
    ''' row 2, column 1 gives Row 1 and the last column. Going right, the column clamps at the last
    ''' one and does not wrap.
    ''' </summary>
    Private Sub GetNextVisibleCell(ByVal grd As DataGridView, ByVal ColumnNumber As Integer, ByVal RowNumber As Integer, ByVal stepp As Integer)
        Col = ColumnNumber + stepp
        Row = RowNumber
        If Row > grd.RowCount - 1 Then Row = grd.RowCount - 1
        If Row < 0 Then Row = 0
        If Col > grd.ColumnCount - 1 Then Col = grd.ColumnCount - 1
        If Col < 0 Then Col = 0

        If stepp > 0 Then
            If Col = grd.ColumnCount - 1 And Row = grd.RowCount - 1 Then
                Row = grd.RowCount - 1
                Col = grd.ColumnCount - 1
            End If
        ElseIf stepp < 0 Then
            If Col = 0 Then
                Row = IIf(RowNumber = 0, 0, RowNumber - 1)
                Col = grd.ColumnCount - 1
            End If
        End If

        With grd
            While True
                If .Columns(Col).Visible = True And .Columns(Col).Width <> 0 Then
                    Exit Sub
                Else
                    GetNextVisibleCell(grd, Col, Row, stepp)
                    Exit Sub
                End If
            End While
        End With

    End Sub

    ''' <summary>
    ''' Disposes each direct child of sender whose Name contains "Holder"; controls nested deeper
    ''' are not searched.
    ''' </summary>
    Private Sub Dispose_Holder(ByVal sender As Object)
        For Each ctrl As Control In sender.Controls
            If InStr(ctrl.Name, "Holder") > 0 Then
                ctrl.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the matrix into the parent grid. It returns False only when no item is chosen; a rate
    ''' that converts to 0, including a blank one, is written back as 0. Only cells above 0 produce
    ''' lines, and the loops skip column 0 (names) and the last row (totals).
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        If MyConvertToDecimal(Txt_Rate.Text) = 0 Then Txt_Rate.Text = 0
        If SlcMultiCombo_Item.MyId = "" Then
            MsgBox("Incomplete Data", vbOKOnly)
            Return False
        End If

        ' If the title matches neither mode, nothing is written but True is still returned.
        Select Case Me.Text
            Case "Add New " & Me.SourceForm.Text
                Dim I As Integer
                Dim J As Integer
                For I = 0 To Me.Grd_Items_SizeColor.RowCount - 2
                    For J = 1 To Me.Grd_Items_SizeColor.ColumnCount - 1
                        If MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(I).Cells(J).Value) > 0 Then
                            Call InsertItemIntoMasterGrid(I, J)
                        End If
                    Next
                Next
            Case "Edit " & Me.SourceForm.Text
                With SourceForm.Grd_SaleTax
                    Dim I As Integer

                    ' Removes every parent line for this item, stepping backwards so that removing
                    ' a row does not shift the rows still to be checked. All of the item's lines
                    ' are then rebuilt from the matrix, including any for colors or sizes the user
                    ' has not changed.
                    For I = .RowCount - 1 To 0 Step -1
                        If .Rows(I).Cells("Item #").Value = SlcMultiCombo_Item.MyId Then
                            .Rows.RemoveAt(I)
                        End If
                    Next I

                    Dim R As Integer
                    Dim C As Integer

                    For R = 0 To Me.Grd_Items_SizeColor.RowCount - 2
                        For C = 1 To Me.Grd_Items_SizeColor.ColumnCount - 1
                            If MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(R).Cells(C).Value) > 0 Then
                                Call InsertItemIntoMasterGrid(R, C)
                            End If
                        Next
                    Next

                End With
        End Select
        ' The parent's totals are refreshed once, after all lines have been added.
        Application.DoEvents()
        SourceForm.Update_net()
        SourceForm.Update()
        Return True
    End Function
    ''' <summary>
    ''' Appends one parent line for color row r and size column c and fills each of its columns. The
    ''' unit is read from the item's level-1 row in items_unit, and Rows(0) raises an exception if
    ''' the item has none.
    ''' </summary>
    Private Sub InsertItemIntoMasterGrid(ByVal r As Object, ByVal c As Object)
        Dim Ds_unit As DataSet = ItemDataSet("select * from items_unit where item_id=@ItemId and level=1", "items_unit")
        Dim D As Integer
        With SourceForm.Grd_SaleTax
            .Rows.Add()
            ' Trans # gets a Rnd() value in [0, 1) and Job_SaleTaxD_id gets 0; the edit path
            ' copies Trans # into the matrix cell Tags.
            .Rows(.Rows.Count - 1).Cells("Trans #").Value = Rnd()
            .Rows(.Rows.Count - 1).Cells("Job_SaleTaxD_id").Value = 0
            .Rows(.Rows.Count - 1).Cells("Order").Value = ""
            .Rows(.Rows.Count - 1).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
            .Rows(.Rows.Count - 1).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
            .Rows(.Rows.Count - 1).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
            .Rows(.Rows.Count - 1).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
            .Rows(.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
            .Rows(.Rows.Count - 1).Cells(SourceForm.Barcode_Caption).Value = ""
            .Rows(.Rows.Count - 1).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
            .Rows(.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = ""
            ' The first attribute column gets today's date, formatted as "MMM dd, yyyy".
            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Date.Parse(Today).ToString("MMM dd, yyyy")
            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = ""
            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = ""
            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = ""
            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = ""
            .Rows(.Rows.Count - 1).Cells("Color_id").Value = Me.Grd_Items_SizeColor.Rows(r).Cells(0).Tag
            .Rows(.Rows.Count - 1).Cells("Color").Value = Me.Grd_Items_SizeColor.Rows(r).Cells(0).Value
            .Rows(.Rows.Count - 1).Cells("Size_id").Value = Me.Grd_Items_SizeColor.Columns(c).Tag
            .Rows(.Rows.Count - 1).Cells("Size").Value = Me.Grd_Items_SizeColor.Columns(c).HeaderText
            ' Qty2, Qty3 and Qty4 (the line's amount, cost and total quantity multiply by them) are
            ' 1 per line; the grid quantity goes to Qty.
            .Rows(.Rows.Count - 1).Cells(SourceForm.Qty2_Caption).Value = 1
            .Rows(.Rows.Count - 1).Cells(SourceForm.Qty3_Caption).Value = 1
            .Rows(.Rows.Count - 1).Cells(SourceForm.Qty4_Caption).Value = 1
            ' Quantity comes straight from the matrix cell; Amount below is rate times quantity,
            ' for example rate 250 and quantity 4 give Amount 1000.
            .Rows(.Rows.Count - 1).Cells("Qty").Value = MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(r).Cells(c).Value)
            .Rows(.Rows.Count - 1).Cells("QtyUnit_id").Value = Ds_unit.Tables(0).Rows(0)("itemunit_id")
            .Rows(.Rows.Count - 1).Cells("Qty Unit").Value = Ds_unit.Tables(0).Rows(0)("uom_name")
            .Rows(.Rows.Count - 1).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
            .Rows(.Rows.Count - 1).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text
            .Rows(.Rows.Count - 1).Cells(SourceForm.RetailPrice_Caption).Value = MyConvertToDecimal(Txt_Rate.Text)
            .Rows(.Rows.Count - 1).Cells(SourceForm.DiscPrice_Caption).Value = MyConvertToDecimal(Txt_Rate.Text)
            ' Both branches give 0, so Saving starts at 0 whatever the visibility flags are.
            .Rows(.Rows.Count - 1).Cells("Saving" & vbNewLine & "(C)").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, 0, 0)
            ' The rate unit copies the quantity unit that was just set on this row.
            .Rows(.Rows.Count - 1).Cells("RateUnit_id(C)").Value = .Rows(.Rows.Count - 1).Cells("QtyUnit_id").Value
            .Rows(.Rows.Count - 1).Cells("Rate Unit" & vbNewLine & "(C)").Value = .Rows(.Rows.Count - 1).Cells("Qty Unit").Value
            .Rows(.Rows.Count - 1).Cells("Min. Rate").Value = MyConvertToDecimal(Txt_Rate.Text)
            .Rows(.Rows.Count - 1).Cells("Add Qty / Deduct Value").Value = "Deduct Value"
            .Rows(.Rows.Count - 1).Cells("Trade Offer").Value = 0
            .Rows(.Rows.Count - 1).Cells("Dist. Disc.").Value = 0
            .Rows(.Rows.Count - 1).Cells("Sole Disc.").Value = 0
            .Rows(.Rows.Count - 1).Cells("Disc.%").Value = 0
            .Rows(.Rows.Count - 1).Cells("Disc. Value").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " %").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " Value").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " %").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " Value").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " %").Value = 0
            .Rows(.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " Value").Value = 0
            .Rows(.Rows.Count - 1).Cells("AmountMax").Value = 0
            .Rows(.Rows.Count - 1).Cells("Amount").Value = MyConvertToDecimal(Txt_Rate.Text) * MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(r).Cells(c).Value)
            .Rows(.Rows.Count - 1).Cells("DC").Value = 0
            ' S.No. is the appended row's index, Rows.Count - 1.
            .Rows(.Rows.Count - 1).Cells("S.No.").Value = .Rows.Count - 1
            .Rows(.Rows.Count - 1).Cells("Type").Value = "Normal"
            .Rows(.Rows.Count - 1).Cells("Qty. Type").Value = "Commercial"
            Application.DoEvents()
            D = 0
            Application.DoEvents()
            ' D is 0 at this point, so Weight is the formatted value of zero.
            .Rows(.Rows.Count - 1).Cells(SourceForm.Weight_Caption).Value = MyConvertToCurrency(D)
            .Rows(.Rows.Count - 1).Cells(SourceForm.LineRemark_Caption).Value = ""

            ' Marked as Inserted, including lines added again during an edit after their old lines
            ' were removed.
            .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted

            ' Selects the new line and makes its name cell current, so the parent grid shows the
            ' last added line.
            If .RowCount > 0 Then
                .CurrentCell = .Rows(.Rows.Count - 1).Cells("Item / Product Name")
                .Rows(.Rows.Count - 1).Selected = True
            End If
            Application.DoEvents()
        End With

    End Sub
    ''' <summary>
    ''' Closes only when the save succeeded, so after an "Incomplete Data" message the form stays
    ''' open.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        If SavetoMasterGrid() = True Then Me.Close()

    End Sub
    ''' <summary>
    ''' After a save, switches to Add New mode and clears the matrix back to its label column. The
    ''' chosen item and the rate text are left as they are.
    ''' </summary>
    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If SavetoMasterGrid() = True Then
            Me.Text = "Add New " & Me.SourceForm.Text
            Blank_All()
            Me.SlcMultiCombo_Item.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Disposes the form without touching the parent grid, discarding any quantities typed.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Resets the matrix to only the label column and loads each default location whose id is not
    ''' 0. If a default is 0 or not found under its voucher type, that combo keeps its current id
    ''' and text.
    ''' </summary>
    Private Sub Blank_All()
        Grd_Items_SizeColor.ColumnCount = 0
        Grd_Items_SizeColor.RowCount = 0
        Grd_Items_SizeColor.RowHeadersVisible = False
        Grd_Items_SizeColor.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        If Not SourceForm.LocationFromDefault_Id = 0 Then
            Dim ds As DataSet = MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id=" & Me.SourceForm.Location_VoucherTypeId & " and customertype_id=" & SourceForm.LocationFromDefault_Id, "customer_type")
            If ds.Tables(0).Rows.Count > 0 Then
                Me.SlcMultiCombo_FromLocation.MyId = ds.Tables(0).Rows(0)(0)
                Me.SlcMultiCombo_FromLocation.MyText = ds.Tables(0).Rows(0)(1)
            End If
        End If

        If Not SourceForm.LocationToDefault_Id = 0 Then
            Dim ds As DataSet = MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id=" & Me.SourceForm.LocationTo_VoucherTypeId & " and customertype_id=" & SourceForm.LocationToDefault_Id, "customer_type")
            If ds.Tables(0).Rows.Count > 0 Then
                Me.SlcMultiCombo_ToLocation.MyId = ds.Tables(0).Rows(0)(0)
                Me.SlcMultiCombo_ToLocation.MyText = ds.Tables(0).Rows(0)(1)
            End If
        End If

        CreateTextBoxCol(Grd_Items_SizeColor, "Colors / Sizes", True, 0)
        Grd_Items_SizeColor.Columns("Colors / Sizes").Width = 200

    End Sub

    ''' <summary>
    ''' Recomputes the totals from scratch. Each size column's total goes in the last row, Txt_Qty
    ''' gets the sum of every quantity cell, and Txt_Amount gets Txt_Qty times the rate. For
    ''' example, colors with (3, 1) and (0, 2) give totals 3 and 3, Txt_Qty 6, and at rate 100 an
    ''' amount of 600.
    ''' </summary>
    Private Sub update_totals()
        Txt_Qty.Text = 0
        Dim i As Integer
        Dim J As Integer
        Dim K As Integer

        ' The totals are zeroed first because the loop below adds into them.
        For K = 1 To Me.Grd_Items_SizeColor.ColumnCount - 1
            Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.Rows.Count - 1).Cells(K).Value = 0
        Next

        For i = 0 To Me.Grd_Items_SizeColor.Rows.Count - 2

            For J = 1 To Me.Grd_Items_SizeColor.ColumnCount - 1

                Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.Rows.Count - 1).Cells(J).Value = MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(Me.Grd_Items_SizeColor.Rows.Count - 1).Cells(J).Value) + MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(i).Cells(J).Value)
                ' The running quantity is kept as the text of Txt_Qty and converted back to a
                ' number on each pass.
                Txt_Qty.Text = MyConvertToDecimal(Txt_Qty.Text) + MyConvertToDecimal(Me.Grd_Items_SizeColor.Rows(i).Cells(J).Value)

            Next
        Next
        Txt_Amount.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_Qty.Text) * MyConvertToDecimal(Txt_Rate.Text))


    End Sub
    ''' <summary>
    ''' Lists postable customer_type entries of the from-location voucher type for the parent's
    ''' company and fiscal year whose names contain the typed text. Like the item list, it exits
    ''' early unless both selections are numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_FromLocation_Dropdown() Handles SlcMultiCombo_FromLocation.Dropdown

        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub

        Dim Command As MySqlCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name " & _
                                                   "FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & _
                                                   " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                   " and customertype_name like @SearchLike" & _
                                                   " and vouchertype_id=" & SourceForm.Location_VoucherTypeId & _
                                                   " order by customertype_name", conn)
        Command.Parameters.AddWithValue("@SearchLike", "%" & Replace(Me.SlcMultiCombo_FromLocation.MyText, "'", "") & "%")
        Dim Data_Table As DataTable = New DataTable()
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter()
        Da.SelectCommand = Command
        Da.Fill(Data_Table)
        Me.SlcMultiCombo_FromLocation.Table = Data_Table
        Me.SlcMultiCombo_FromLocation.DisplayMember = "id"

        Dim colstoshowstring() As String = {"Id", "Name"}
        Me.SlcMultiCombo_FromLocation.ColumnsToDisplay = colstoshowstring
    End Sub
    ''' <summary>
    ''' Same lookup as the from-location list, but filtered by the to-location voucher type.
    ''' </summary>
    Private Sub SlcMultiCombo_ToLocation_Dropdown() Handles SlcMultiCombo_ToLocation.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub

        Dim Command As MySqlCommand = New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name " & _
                                                  "FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & _
                                                  " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                  " and customertype_name like @SearchLike" & _
                                                  " and vouchertype_id=" & SourceForm.LocationTo_VoucherTypeId & _
                                                  " order by customertype_name", conn)
        Command.Parameters.AddWithValue("@SearchLike", "%" & Replace(Me.SlcMultiCombo_ToLocation.MyText, "'", "") & "%")
        Dim Data_Table As DataTable = New DataTable()
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter()
        Da.SelectCommand = Command
        Da.Fill(Data_Table)
        Me.SlcMultiCombo_ToLocation.Table = Data_Table
        Me.SlcMultiCombo_ToLocation.DisplayMember = "id"

        Dim colstoshowstring() As String = {"Id", "Name"}
        Me.SlcMultiCombo_ToLocation.ColumnsToDisplay = colstoshowstring
    End Sub

End Class

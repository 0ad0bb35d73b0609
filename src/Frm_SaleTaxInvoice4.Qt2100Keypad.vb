' Builds and manages a floating touch keypad panel, and also looks up currency exchange rates and
' runs raw MySQL commands. The panel and its resize handle share the `dragging` flag and the
' `beginX`/`beginY` fields with their mouse handlers. On release, each handler saves the panel's
' position, and after a resize also its size, in `vouchertype_sizelocation` under object 11, the
' form's `Tag` and the logged-in user. `Qt2100_show` moves `Tab_TouchItems` into the panel and
' adds one tab of coloured buttons per head item. Each button's `Tag` carries a `display_id` that
' a click sends through the barcode entry path, and disposing a button frees its image and font.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BarcodeLib.Barcode
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for both the panel and its label. It saves only `Top` and `Left`, so a stored width and
    ''' height stay as the resize handler last wrote them.
    ''' </summary>
    Private Sub Panel_Qt2100_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_QT2100.MouseUp, Lbl_Qt2100.MouseUp
        dragging = False
        Panel_QT2100.BringToFront()


        ' The lookup decides between update and insert, so a new row is added only when none
        ' matches this user, voucher type and object 11.
        Dim dt As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=11 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If dt.Tables(0).Rows.Count > 0 Then
            ' `Left` is backquoted because LEFT is a reserved word in MySQL.
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_QT2100.Top & ",`Left`=" & Panel_QT2100.Left & " where object_id=11 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",11," & Panel_QT2100.Top & "," & Panel_QT2100.Left & ") ")
        End If


    End Sub
#Region "QT2100 KeyPad"
    Private Sub Qt2100_show()
        Dim colorIndex As Integer
        ' Nothing is built unless both flags equal 1. New pages are added to whatever pages
        ' `Tab_TouchItems` already holds.
        If QT2100_Keypad_Visible = 1 And QT2100_Keypad_HiddenShown = 1 Then
            ' Reparenting puts the tab control inside the panel, below a 25-pixel strip at the
            ' top, and the anchors make it follow later resizes.
            Tab_TouchItems.Parent = Panel_QT2100
            Tab_TouchItems.Top = 25
            Tab_TouchItems.Height = Panel_QT2100.Height - 25
            Tab_TouchItems.Left = 0
            Tab_TouchItems.Width = Panel_QT2100.Width

            Tab_TouchItems.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            Tab_TouchItems.Multiline = True  ' Permits the TabStrip using several rows

            Dim Touch_HeadItemsds As DataSet

            ' Head items are the non-postable items of the listed voucher types, fiscal year and
            ' company. `Item_VoucherTypeId` is spliced in as a comma list inside IN.
            Touch_HeadItemsds = Common.MyDataSet("SELECT item_name,item_id FROM items WHERE items.ispostable=0 and items.VoucherType_Id in (" & Item_VoucherTypeId & ") and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id =" & Cmb_Company.SelectedValue, "items")
            For x As Integer = 0 To Touch_HeadItemsds.Tables(0).Rows.Count - 1 'head items

                ' For each head item create  the corresponding TabPages and FlowLayoutPanels
                Dim myNewTabPage As New TabPage
                myNewTabPage.Text = Touch_HeadItemsds.Tables(0).Rows(x).Item("item_name")
                Tab_TouchItems.TabPages.Add(myNewTabPage)
                Dim myFlowLayoutPanel As New FlowLayoutPanel
                myFlowLayoutPanel.Parent = myNewTabPage
                myFlowLayoutPanel.Top = 25
                myFlowLayoutPanel.Height = Panel_QT2100.Height - 25
                myFlowLayoutPanel.Left = 0

                ' The flow panel is 200 pixels narrower than the keypad panel, and its anchors
                ' keep that margin when the panel is resized.
                myFlowLayoutPanel.Width = Panel_QT2100.Width - 200
                myFlowLayoutPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
                myFlowLayoutPanel.AutoScroll = True
                Dim Touch_ItemsDs As DataSet
                ' Children of this head item that are postable and touch-enabled, ordered by
                ' `display_id`, so the buttons flow in that order.
                Touch_ItemsDs = Common.MyDataSet("SELECT display_id,item_name,pic_filename,item_nameUrdu,head_Itemid FROM items WHERE items.head_Itemid=" & Touch_HeadItemsds.Tables(0).Rows(x).Item("item_id") & " and items.ispostable=1 and items.touch = 1 and items.VoucherType_Id in (" & Item_VoucherTypeId & ") and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id =" & Cmb_Company.SelectedValue & " order by display_id ", "items")
                Dim row As Long = 0
                For i As Integer = 0 To Touch_ItemsDs.Tables(0).Rows.Count - 1
                    ' For each item create one respective tocuh-button
                    Dim TouchButton As New Button
                    With TouchButton
                        ' The click handler copies this `display_id` into the barcode box.
                        .Tag = Touch_ItemsDs.Tables(0).Rows(i).Item("display_id")
                        .Text = Touch_ItemsDs.Tables(0).Rows(i).Item("item_name")
                        .Parent = myFlowLayoutPanel
                        .Size = New Size(Touch_ButtonWidth, Touch_ButtonHeight)
                        ' Each button gets its own `Font` instance, which
                        ' `TouchButton_QT2100_Disposed` later disposes.
                        Dim SelectedFont As New Font(Touch_FontName, CType(Touch_FontSize, Single), FontStyle.Bold)
                        .Font = SelectedFont
                        If Not IsDBNull(Touch_ItemsDs.Tables(0).Rows(i).Item("pic_filename")) Then
                            If System.IO.File.Exists(Touch_ItemsDs.Tables(0).Rows(i).Item("pic_filename")) Then ' if the item decriptive image file exists so load the image into the touch-button
                                ' Copying into a new `Bitmap` and disposing the loaded image
                                ' releases the file lock that `Image.FromFile` holds.
                                Using FileImage As Image = Image.FromFile(Touch_ItemsDs.Tables(0).Rows(i).Item("pic_filename"))
                                    .BackgroundImage = New Bitmap(FileImage) 'put the item descriptive image in the tocuh - button
                                End Using
                            End If
                        End If
                        .FlatStyle = FlatStyle.Flat
                        .ForeColor = Color.White
                        ' `colorIndex` only advances per head item, so every button on one tab
                        ' shares a colour. Tabs 0 and 9 are both Tomato.
                        .BackColor = GetColor(colorIndex)
                        AddHandler .Click, AddressOf TouchButton_QT2100_Clicked
                        AddHandler .Disposed, AddressOf TouchButton_QT2100_Disposed
                        ' Lets the form repaint and handle input while many buttons are created.
                        Application.DoEvents()
                    End With
                Next
                colorIndex = colorIndex + 1
            Next

        End If

    End Sub
    ''' <summary>
    ''' Ids 0 to 17 map to nine colours that repeat every 9 ids. Larger ids are first reduced modulo
    ''' 18, so id 20 becomes 2 and gives MediumVioletRed.
    ''' </summary>
    Private Function GetColor(ByVal Id As Integer) As Color
        Select Case Id
            Case 0, 9
                Return Color.Tomato
            Case 1, 10
                Return Color.MidnightBlue
            Case 2, 11
                Return Color.MediumVioletRed
            Case 3, 12
                Return Color.DarkRed
            Case 4, 13
                Return Color.SteelBlue
            Case 5, 14
                Return Color.LimeGreen
            Case 6, 15
                Return Color.DarkMagenta
            Case 7, 16
                Return Color.SlateGray
            Case 8, 17
                Return Color.Tan
            Case Else
                Return GetColor(Id Mod 18)
        End Select
    End Function
    ''' <summary>
    ''' Frees the per-button `Font` and copied `Bitmap` made in `Qt2100_show` when the tab controls
    ''' are disposed.
    ''' </summary>
    Private Sub TouchButton_QT2100_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Btn As Button = CType(sender, Button)
        If Btn.BackgroundImage IsNot Nothing Then Btn.BackgroundImage.Dispose()
        If Btn.Font IsNot Nothing Then Btn.Font.Dispose()
    End Sub
    Private Sub TouchButton_QT2100_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Touch clicks do nothing while `Txt_Id` converts to 0.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        ' The late-bound `sender.tag` places the `display_id` in the barcode box, so the item is
        ' added exactly as a scanned barcode would be. The cell-enter handler then runs with
        ' `Nothing` for both arguments.
        Tb_TxtItemsBarcode.Text = sender.tag
        AddbyBarcode(Tb_TxtItemsBarcode)
        Dim e1 As Object = Nothing
        Grd_SaleTax_CellEnter(e1, e1)
    End Sub
#End Region


#Region "Currency Handlers"
    ''' <summary>
    ''' The rate falls back to 1 when any of the three combos lacks a numeric value or no
    ''' `currency_rate` row matches. Otherwise it takes the first matching row.
    ''' </summary>
    Private Sub Cmb_Currency_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.SelectedValueChanged
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Currency.SelectedValue) Then
            Txt_ExchangeRate.Text = 1
            Exit Sub
        End If

        Dim ds As DataSet = Common.MyDataSet("select * from currency_rate where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and currency_custtypeid=" & Cmb_Currency.SelectedValue, "currency_rate")
        If ds.Tables(0).Rows.Count > 0 Then
            Txt_ExchangeRate.Text = ds.Tables(0).Rows(0).Item("currency_rate")
        Else
            Txt_ExchangeRate.Text = 1
        End If
    End Sub
#End Region

#Region "Execute Query"
    ''' <summary>
    ''' With `CommandTimeout` 0, MySqlCommand waits without limit. The form's `conn` must already be
    ''' open.
    ''' </summary>
    Private Sub ExecuteQueryPrivate(ByVal Qry As String)
        Dim cmd As New MySqlCommand(Qry, conn)
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
    End Sub
#End Region

    Private Sub Cmd_MoveFlpMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_MoveFlpMaster.Click
    End Sub
    ''' <summary>
    ''' Records where the mouse pressed inside the handle, so the move handler can shift the handle
    ''' by the mouse's change from that point.
    ''' </summary>
    Private Sub Cmd_Qt2100Resize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_Qt2100Resize.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Cmd_Qt2100Resize_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_Qt2100Resize.MouseMove

        If dragging Then
            ' The handle moves by the mouse delta, and the panel is then sized so that its
            ' bottom-right corner sits at the handle. Example: panel `Left` 100 and handle X 600
            ' give width 500.
            Cmd_Qt2100Resize.Location = New Point(Cmd_Qt2100Resize.Location.X + e.X - beginX, Cmd_Qt2100Resize.Location.Y + e.Y - beginY)
            Panel_QT2100.Size = New Size(Cmd_Qt2100Resize.Location.X - Panel_QT2100.Left, Cmd_Qt2100Resize.Location.Y - Panel_QT2100.Top)
            Me.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Saves the full geometry. `right` and `bottom` are stored as `Left`+`Width` and
    ''' `Top`+`Height`, so `Left` 50 and `Width` 400 store `right` 450.
    ''' </summary>
    Private Sub Cmd_Qt2100Resize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_Qt2100Resize.MouseUp
        dragging = False

        Dim dt As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=11  and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If dt.Tables(0).Rows.Count > 0 Then
            ' On update the stored width is the panel width whatever the menu text says. On
            ' insert, 230 is subtracted unless `Cmd_ShowMenu` reads "Hide &Menu".
            ExecuteQuery("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_QT2100.Width, Panel_QT2100.Width - 0) & ",Height=" & Panel_QT2100.Height & ",Top=" & Panel_QT2100.Top & ",`Left`=" & Panel_QT2100.Left & ",`right`=" & Panel_QT2100.Width + Panel_QT2100.Left & ",`bottom`=" & Panel_QT2100.Height + Panel_QT2100.Top & " where object_id=11 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",11," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_QT2100.Width, Panel_QT2100.Width - 230) & "," & Panel_QT2100.Height & "," & Panel_QT2100.Top & "," & Panel_QT2100.Left & "," & Panel_QT2100.Width + Panel_QT2100.Left & "," & Panel_QT2100.Height + Panel_QT2100.Top & ") ")
        End If

    End Sub
End Class

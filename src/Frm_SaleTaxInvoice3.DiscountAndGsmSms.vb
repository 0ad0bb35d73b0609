' Handles three jobs for the sale tax invoice form: letting the user move and resize the totals
' panel, editing one grid line's discount and tax percentages, and sending invoice SMS messages.
' The move and resize handlers share the dragging, beginX and beginY fields, and on mouse-up they
' save the panel's geometry as object 5 in vouchertype_sizelocation, keyed by user and voucher
' type. Each percentage box filters keys, then on leaving writes into the current grid row, calls
' Calc_Amount, derives Rate/Pc, updates Edit_Status and calls Update_net. SMS goes either over
' HTTP from the Bw_SmsHttp worker, reading controls through UiText, or as rows queued in the sms
' table by SmsGsm.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports iGreen.Controls.uControls
Imports Ionic.Zip
Imports BarcodeLib
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports System.IO.Ports
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends a move drag and saves the panel's geometry. The handle is then put back at the panel's
    ''' bottom-right corner. Right and bottom are stored as gaps to the parent's edges: with a
    ''' parent 1000 wide, Left 600 and Width 300, right = 1000 - (300 + 600) = 100.
    ''' </summary>
    Private Sub Cmd_MoveTotals_MouseUp(sender As Object, e As MouseEventArgs) Handles Cmd_MoveTotals.MouseUp
        dragging = False
        ' An existing row for this user, voucher type and object 5 decides between update and
        ' insert, so each key keeps a single row. The user id comes from a subquery on the login
        ' name.
        Dim DsSizeLocation As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DsSizeLocation.Tables(0).Rows.Count > 0 Then
            ' Width is stored as is while the menu button reads "Hide &Menu", and otherwise 230
            ' less. A panel 530 wide is then saved as 300.
            Dim Mycom As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & ",Height=" & Flp_Totals.Height & ",Top=" & Flp_Totals.Top & ",`Left`=" & Flp_Totals.Left & ",`right`=" & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & ",`bottom`=" & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & " where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        Else
            Dim Mycom As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Tag & ",5," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & "," & Flp_Totals.Height & "," & Flp_Totals.Top & "," & Flp_Totals.Left & "," & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & "," & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & ") ", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        End If
        ' The handle sits exactly on the panel's bottom-right corner. BringToFront keeps it above
        ' the panel so it can still be grabbed.
        Cmd_ResizeTotals.Left = Flp_Totals.Left + Flp_Totals.Width - 0
        Cmd_ResizeTotals.Top = Flp_Totals.Top + Flp_Totals.Height - 0
        Cmd_ResizeTotals.BringToFront()
    End Sub

    ''' <summary>
    ''' Records the grab point in the handle's own coordinates, and MouseMove measures each step
    ''' from it.
    ''' </summary>
    Private Sub Cmd_ResizeTotals_MouseDown(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_ResizeTotals_MouseMove(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseMove
        If dragging Then
            ' e.X is relative to the handle, which moves with the mouse, so e.X - beginX is the
            ' movement since the last event. With beginX 5 and e.X 12, the handle shifts 7 pixels
            ' right. The panel's size is the handle's position minus the panel's Left and Top, so
            ' the panel's top-left stays fixed while its bottom-right corner follows the handle.
            Cmd_ResizeTotals.Location = New Point(Cmd_ResizeTotals.Location.X + e.X - beginX, Cmd_ResizeTotals.Location.Y + e.Y - beginY)
            Flp_Totals.Size = New Size(Cmd_ResizeTotals.Location.X - Flp_Totals.Left, Cmd_ResizeTotals.Location.Y - Flp_Totals.Top)
            ' Repaints the whole form on every move so the old outline of the panel does not stay
            ' on screen.
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Saves the geometry exactly as the move handler does. The handle is not repositioned here
    ''' because the drag has already left it on the corner.
    ''' </summary>
    Private Sub Cmd_ResizeTotals_MouseUp(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseUp
        dragging = False
        Dim DsSizeLocation As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DsSizeLocation.Tables(0).Rows.Count > 0 Then
            Dim Mycom As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & ",Height=" & Flp_Totals.Height & ",Top=" & Flp_Totals.Top & ",`Left`=" & Flp_Totals.Left & ",`right`=" & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & ",`bottom`=" & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & " where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        Else
            Dim Mycom As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Tag & ",5," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & "," & Flp_Totals.Height & "," & Flp_Totals.Top & "," & Flp_Totals.Left & "," & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & "," & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & ") ", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text lets a typed value replace the old percentage rather than add to it.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDiscPercent.GotFocus
        Tb_TxtItemsDiscPercent.SelectAll()
    End Sub
    ''' <summary>
    ''' Accepts only digits, '.', '%' and backspace (code 8). Handled = True drops any other key.
    ''' Repeated dots still get through, and the IsNumeric check on leaving catches them.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsDiscPercent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Any non-numeric quantity, rate, discount or tax box stops the update, so the grid keeps its
    ''' last good values.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDiscPercent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            ' CurrentCellAddress.Y is -1 when the grid has no current cell, so nothing is written
            ' then.
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            .Rows(SelectedRowIndex).Cells("Disc.%").Value = Tb_TxtItemsDiscPercent.Text
            ' The new percentage is written into the cell before Calc_Amount runs, so the
            ' recalculation sees it.
            Calc_Amount()
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                ' Rate/Pc is Amount divided by Total Pcs, rounded to Decimals. For example, 1200
                ' over 48 pieces gives 25. The zero check above prevents dividing by zero.
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            ' In Add mode, a row marked Edited goes back to Inserted, so every row of a new
            ' voucher stays Inserted. In Edit mode, only Original rows become Edited, and Inserted
            ' rows keep their state.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        ' Runs after the row's amount and status are set, so the net total includes this change.
        Update_net()
    End Sub
    Private Sub Tb_TxtItemsDisc2Percent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDisc2Percent.GotFocus
        Tb_TxtItemsDisc2Percent.SelectAll()
    End Sub
    ''' <summary>
    ''' Uses the same key filter as the first discount box.
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Percent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsDisc2Percent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same flow as the first discount, but it also checks both Disc2 boxes and writes into
    ''' "Disc2.%".
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Percent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDisc2Percent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            .Rows(SelectedRowIndex).Cells("Disc2.%").Value = Tb_TxtItemsDisc2Percent.Text
            Calc_Amount()
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub
    Private Sub Tb_TxtItemsTaxPercent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsTaxPercent.GotFocus
        Tb_TxtItemsTaxPercent.SelectAll()
    End Sub
    ''' <summary>
    ''' Uses the same key filter as the discount boxes.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxPercent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsTaxPercent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same flow as the discount boxes. The target column's name is Tax_Caption followed by " %",
    ''' so the grid must have a column with exactly that header.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxPercent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsTaxPercent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or _
    Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            .Rows(SelectedRowIndex).Cells(Tax_Caption & " %").Value = Tb_TxtItemsTaxPercent.Text
            Calc_Amount()
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub
    ''' <summary>
    ''' Reloads the item details for the chosen transaction type. It uses the item picked in the
    ''' barcode combo and the selected unit, and converts an empty id to a decimal first.
    ''' </summary>
    Private Sub Tb_CmbTransType_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_CmbTransType.LostFocus
        Fill_ItemDetail(Tb_CmbTransType, "", MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId), Cmb_Units.SelectedValue, 0)
    End Sub
    Sub HTTPrequest_Handler()
        Dim CustomerName As String = UiText(Txt_Name)
        Dim SaleTt_DisplayID As String = UiText(Txt_DisplayId)
        Dim SaleTt_NetAmount As String = UiText(Txt_TotalAfterSpecialDiscount)
        Dim SaleTt_Date As String = UiText(Dt_SaleTax)
        Dim SmsString As String = ""
        Dim DsSmsString As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
        If DsSmsString.Tables(0).Rows.Count > 0 Then
            SmsString = DsSmsString.Tables(0).Rows(0).Item("SmsString_Text")
            SmsString = Replace(SmsString, "@@1", CustomerName)     'Customer Name
            SmsString = Replace(SmsString, "@@2", SaleTt_DisplayID) 'Sale Invoice Id
            SmsString = Replace(SmsString, "@@3", SaleTt_NetAmount) 'Sale Invoice Net Amount
            SmsString = Replace(SmsString, "@@4", SaleTt_Date)      'Sale Invoice Date
        End If
        ' The whole message is encoded after the placeholders are filled, so no character of
        ' the template or of the inserted values can end or change the gateway's parameters.
        SmsString = Uri.EscapeDataString(SmsString)  'Space=%20 in HTTP address
        ' In the SmsGateway address, @@1 becomes the cell number and @@2 the encoded message. The
        ' gateway therefore gets its data from the URL rather than the body.
        Dim HTTP_Address As String = SmsGateway
        HTTP_Address = Replace(HTTP_Address, "@@1", UiText(Txt_CellNumber)) 'Customer Cellphone Number
        HTTP_Address = Replace(HTTP_Address, "@@2", SmsString)      'Sms String Text

        Dim request As WebRequest
        request = WebRequest.Create(HTTP_Address)
        ' The request body is a fixed string. ContentLength is set from its UTF-8 bytes before the
        ' stream is opened, because the declared length must match the bytes written.
        request.Method = "POST"

        Dim postData As String = "This is a test that posts this string to a Web server."

        Dim byteArray As Byte()          ' Storage for Data
        byteArray = System.Text.Encoding.UTF8.GetBytes(postData) ' UTF8 Encoding Set

        request.ContentType = "application/x-www-form-urlencoded" ' Content Type Set
        request.ContentLength = byteArray.Length                  ' Send Data Length

        Dim dataStream As Stream

        ' If the request stream cannot be opened, a message is shown on the UI thread and the
        ' method returns without trying again.
        Try
            dataStream = request.GetRequestStream()               ' Send Data From dataStream In request.GetRequestStream
        Catch          ' In case Of Error with Sending Alert Message
            Me.Invoke(New MethodInvoker(Sub() MsgBox("No internet connection", MsgBoxStyle.Critical)))
            Exit Sub
        End Try

        dataStream.Write(byteArray, 0, byteArray.Length)          ' Put The Data
        dataStream.Close()                                        ' DataStream.Close

        Dim response As WebResponse

        ' A failed or refused response is reported the same way and ends the method.
        Try
            response = request.GetResponse()   ' Send And Get Response WebResponse
        Catch             ' Check Internet And Web connect Of Response
            Me.Invoke(New MethodInvoker(Sub() MsgBox("No Internet Connectivity", MsgBoxStyle.Critical)))
            Exit Sub
        End Try
        ' The reply is read in full and only written to the console. Finally closes the stream and
        ' the response even if reading fails.
        Try
            dataStream = response.GetResponseStream()  ' dataStream = Get Response
            Dim reader As StreamReader = New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()
            Console.WriteLine(responseFromServer)

            reader.Close()
        Finally
            dataStream.Close()
            response.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Me.Invoke runs the lambda on the thread that owns the form and blocks the caller until it
    ''' returns, so worker code can read a control's Text. From the UI thread it runs directly.
    ''' </summary>
    Private Function UiText(ByVal c As Control) As String
        Return CStr(Me.Invoke(New Func(Of String)(Function() c.Text)))
    End Function
    ''' <summary>
    ''' Calls the gateway only for an 11-character numeric number starting with "03". For example,
    ''' "03001234567" passes, while the 10-character "3001234567" fails.
    ''' </summary>
    Private Sub Bw_SmsHttp_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles Bw_SmsHttp.DoWork
        Dim CellNumber As String = UiText(Txt_CellNumber)
        If Len(CellNumber) = 11 And Mid(CellNumber, 1, 2) = "03" And IsNumeric(CellNumber) Then
            HTTPrequest_Handler()
        End If
    End Sub
    Private Sub SmsGsm()
        'Send sms to Customer
        If Len(Txt_CellNumber.Text) = 11 And Mid(Txt_CellNumber.Text, 1, 2) = "03" And IsNumeric(Txt_CellNumber.Text) Then
            Select Case SmsToSend_Id
                Case 4                  'If Sms_Id=4 then Must Open Send Sale_Tax_Invoice
                    Dim UserCode As String = Cmb_LetterHead.Text
                    Dim SaleTt_DisplayID As String = Txt_DisplayId.Text 'Sale Invoice Id
                    Dim SaleTt_NetAmount As String = Txt_TotalAfterSpecialDiscount.Text 'Sale Invoice Net Amount
                    Dim SaleTt_Date As String = Dt_SaleTax.Text     'Sale Invoice Date
                    Dim SmsString As String = ""
                    ' With no template row, the message stays empty, but the row is still
                    ' inserted.
                    Dim DsSmsString As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If DsSmsString.Tables(0).Rows.Count > 0 Then
                        SmsString = DsSmsString.Tables(0).Rows(0).Item("SmsString_Text")
                        SmsString = Replace(SmsString, "@@1", UserCode)
                        SmsString = Replace(SmsString, "@@2", SaleTt_DisplayID) 'Sale Invoice Id
                        SmsString = Replace(SmsString, "@@3", SaleTt_NetAmount) 'Sale Invoice Net Amount
                        SmsString = Replace(SmsString, "@@4", SaleTt_Date)      'Sale Invoice Date
                    End If
                    ' The next id is taken at the moment of the insert, and the number and message
                    ' are passed as parameters.
                    Dim Mycom As New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@Number,@Message)", conn)
                    Mycom.Parameters.AddWithValue("@Number", Txt_CellNumber.Text)
                    Mycom.Parameters.AddWithValue("@Message", SmsString)
                    Mycom.ExecuteNonQuery()
            End Select
        End If
        'End Send sms to Customer
        'Send sms to Customer
        If Len(Txt_CustomerCellNo.Text) = 11 And Mid(Txt_CustomerCellNo.Text, 1, 2) = "03" And IsNumeric(Txt_CustomerCellNo.Text) Then
            Select Case SmsToSend_Id
                Case 4                  'If Sms_Id=4 then Must Open Send Sale_Tax_Invoice
                    Dim UserCode As String = Cmb_LetterHead.Text
                    Dim SaleTt_DisplayID As String = Txt_DisplayId.Text 'Sale Invoice Id
                    Dim SaleTt_NetAmount As String = Txt_TotalAfterSpecialDiscount.Text 'Sale Invoice Net Amount
                    Dim SaleTt_Date As String = Dt_SaleTax.Text     'Sale Invoice Date
                    Dim SmsString As String = ""
                    Dim DsSmsString As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If DsSmsString.Tables(0).Rows.Count > 0 Then
                        SmsString = DsSmsString.Tables(0).Rows(0).Item("SmsString_Text")
                        SmsString = Replace(SmsString, "@@1", UserCode)
                        SmsString = Replace(SmsString, "@@2", SaleTt_DisplayID) 'Sale Invoice Id
                        SmsString = Replace(SmsString, "@@3", SaleTt_NetAmount) 'Sale Invoice Net Amount
                        SmsString = Replace(SmsString, "@@4", SaleTt_Date)      'Sale Invoice Date
                    End If
                    ' This insert writes the customer cell number in place of Txt_CellNumber but
                    ' is otherwise the same as the one above.
                    Dim Mycom As New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@Number,@Message)", conn)
                    Mycom.Parameters.AddWithValue("@Number", Txt_CustomerCellNo.Text)
                    Mycom.Parameters.AddWithValue("@Message", SmsString)
                    Mycom.ExecuteNonQuery()
            End Select
        End If
    End Sub

End Class

' Replays every item's opening stock and voucher lines in item and date order to keep a running
' balance quantity and a weighted-average cost. Each line's balance and cost are written back to
' its own source row, and each item's final figures go to the items table. GetDigit turns one
' digit into its English word, and GetMACAddress returns the hardware address of the first network
' interface. Update_AvgCost needs the shared connection conn to be open and the rows grouped by
' item, because per-item state is carried between loop passes and flushed when item_id changes.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports BarcodeLib
Imports uLabelX
Imports System.Drawing.Printing


Imports Newtonsoft.Json
Imports System.Dynamic.Utils

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports HtmlAgilityPack

Partial Module Common
    ''' <summary>
    ''' Converts with MyConvertToDecimal, so "7" gives "Seven"; any value outside 1 to 9, zero
    ''' included, returns an empty string.
    ''' </summary>
    Private Function GetDigit(ByVal Digit As String) As String
        Select Case MyConvertToDecimal(Digit)
            Case 1 : Return ("One")
            Case 2 : Return ("Two")
            Case 3 : Return ("Three")
            Case 4 : Return ("Four")
            Case 5 : Return ("Five")
            Case 6 : Return ("Six")
            Case 7 : Return ("Seven")
            Case 8 : Return ("Eight")
            Case 9 : Return ("Nine")
            Case Else : Return ("")
        End Select
    End Function

    ''' <summary>
    ''' Returns an empty string when the machine reports no interfaces.
    ''' </summary>
    Function GetMACAddress() As String
        Dim sMacAddress As String = ""
        For Each ni As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            ' The address has its colons removed; Exit For stops after the first interface, so the
            ' vbCr joining never adds a second address.
            sMacAddress = IIf(sMacAddress = "", "", sMacAddress & vbCr) & [String].Format("{0}", ni.GetPhysicalAddress()).Replace(":", "")
            Exit For
        Next
        Return sMacAddress
    End Function
    ''' <summary>
    ''' Recomputes balance quantity and moving-average cost for every stock line, then prints the
    ''' elapsed time.
    ''' </summary>
    Sub Update_AvgCost()
        Dim i As Integer
        Dim previous_item_id As Integer = 0
        Dim objadp As MySqlDataAdapter, dataset As DataSet
        Dim StartTime As Date = Now, EndTime As Date
        EndTime = Microsoft.VisualBasic.Now
        ' itemsstock_id holds the running balance quantity, not a key; cost is the running average
        ' and TotalAmount is the stock value before the current line.
        Dim itemsstock_id As Integer = 0, cost As Decimal = 0, TotalAmount As Decimal = 0
        Dim cmd As MySqlCommand
        ' Opening rows get voucher type 0 and a fixed early date so they sort first within their
        ' item. The last column holds the row key for both tables. Landed cost per unit is
        ' (rate*qty - disc - tradeoffer + tax)/qty plus the apportioned extra expense/qty; for
        ' example rate 10, qty 5, disc 2, tax 3 and extra 5 give 51/5 + 1 = 11.2.
        cmd = New MySqlCommand("SELECT 0 AS VoucherType_Id, '1901-01-01' AS dated, item_id,rate,qty,0 as disc_value,0 as tax_value,itemsopening_id FROM items_opening where qty>0 UnIOn SELECT saletax_m.VoucherType_Id, saletax_m.dated, saletax_d.item_id, (saletax_d.rate * saletax_d.qty - saletax_d.disc_value - saletax_d.tradeoffer + saletax_d.tax_value) / saletax_d.qty + qry_saletaxextraexp_rationalized.ExtraExp_Rationalized / saletax_d.qty AS LandedCost, saletax_d.qty, saletax_d.disc_value, saletax_d.tax_value, saletax_d.saletaxd_id FROM            saletax_d INNER JOIN saletax_m ON saletax_d.saletaxm_id = saletax_m.saletaxm_id LEFT OUTER JOIN qry_saletaxextraexp_rationalized ON saletax_d.saletaxd_id = qry_saletaxextraexp_rationalized.saletaxd_id WHERE        (saletax_d.qty <> 0) order by item_id,dated", conn)

        dataset = New DataSet()
        objadp = New MySqlDataAdapter()
        objadp.SelectCommand = cmd
        objadp.Fill(dataset, "items_opening")
        For i = 0 To dataset.Tables(0).Rows.Count - 1
            With dataset.Tables(0).Rows(i)
                ' A row for the same item continues the running figures; a new item first flushes
                ' the previous item's totals and then starts fresh.
                If .Item("item_id") = previous_item_id Then
                    Select Case .Item("VoucherType_Id")
                        Case 0 'Opening Balance
                            If .Item("qty") > 0 Then
                                ' This is the weighted average: a balance of 10 at 5 (value 50)
                                ' plus 5 received at 8 gives (50+40)/15 = 6. A zero balance leaves
                                ' cost unchanged, and a negative balance sets it to 0.
                                TotalAmount = itemsstock_id * cost
                                itemsstock_id = itemsstock_id + .Item("qty")
                                If itemsstock_id > 0 Then
                                    cost = (TotalAmount + .Item("qty") * .Item("rate")) / itemsstock_id
                                ElseIf itemsstock_id < 0 Then
                                    cost = 0
                                End If
                                ' Lets the form repaint during a long run, including the title
                                ' updated below.
                                Application.DoEvents()
                                Dim cmd3 As New MySqlCommand("update items_opening set balqty=@balqty,cost=@cost where itemsopening_id=@id", Common.conn)
                                cmd3.Parameters.AddWithValue("@balqty", itemsstock_id)
                                cmd3.Parameters.AddWithValue("@cost", cost)
                                cmd3.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                                cmd3.ExecuteNonQuery()
                            End If
                        ' Type 999 rows only move the running figures, and only for negative
                        ' quantities; nothing is written to the database for them.
                        Case 999
                            If .Item("qty") < 0 Then
                                TotalAmount = itemsstock_id * cost
                                itemsstock_id = itemsstock_id + .Item("qty")
                                If itemsstock_id > 0 Then
                                    cost = (TotalAmount + .Item("qty") * .Item("rate")) / itemsstock_id
                                ElseIf itemsstock_id < 0 Then
                                    cost = 0
                                End If
                                Application.DoEvents()
                            End If

                        Case Else
                            Select Case .Item("qty")
                                ' A sale lowers the balance but keeps the average cost, and the
                                ' line records the cost in force when it happened.
                                Case Is < 0 'Sale
                                    itemsstock_id = itemsstock_id + .Item("qty")
                                    Dim cmd1 As New MySqlCommand("update saletax_D set balqty=@balqty,cost=@cost where saletaxD_id=@id", Common.conn)
                                    cmd1.Parameters.AddWithValue("@balqty", itemsstock_id)
                                    cmd1.Parameters.AddWithValue("@cost", cost)
                                    cmd1.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                                    cmd1.ExecuteNonQuery()
                                    Application.DoEvents()
                                ' A purchase re-averages the cost exactly as opening stock does,
                                ' then stores the new balance and cost on the line.
                                Case Is > 0 'Purchase
                                    TotalAmount = itemsstock_id * cost
                                    itemsstock_id = itemsstock_id + .Item("qty")
                                    If itemsstock_id > 0 Then
                                        cost = (TotalAmount + .Item("qty") * .Item("rate")) / itemsstock_id
                                    ElseIf itemsstock_id < 0 Then
                                        cost = 0
                                    End If
                                    Application.DoEvents()

                                    Dim cmd2 As New MySqlCommand("update saletax_D set balqty=@balqty,cost=@cost where saletaxD_id=@id", Common.conn)
                                    cmd2.Parameters.AddWithValue("@balqty", itemsstock_id)
                                    cmd2.Parameters.AddWithValue("@cost", cost)
                                    cmd2.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                                    cmd2.ExecuteNonQuery()
                            End Select
                    End Select
                Else
                    ' Flushes the item just finished, storing cost 0 when its balance ended
                    ' negative. On the first row this update targets item_id 0 with zero figures.
                    Dim cmd21 As New MySqlCommand("update items set current_balqty=@balqty,current_cost=@cost where item_id=@id", conn)
                    cmd21.Parameters.AddWithValue("@balqty", itemsstock_id)
                    cmd21.Parameters.AddWithValue("@cost", IIf(itemsstock_id < 0, 0, cost))
                    cmd21.Parameters.AddWithValue("@id", previous_item_id)
                    cmd21.ExecuteNonQuery()
                    Select Case .Item("VoucherType_Id")
                        Case 0 'Opening Balance
                            ' An item that opens with opening stock starts its balance and cost
                            ' from that row alone.
                            itemsstock_id = .Item("qty")
                            cost = .Item("rate")
                            TotalAmount = itemsstock_id * cost
                            Dim cmd5 As New MySqlCommand("update items_opening set balqty=@balqty,cost=@cost where itemsopening_id=@id", Common.conn)
                            cmd5.Parameters.AddWithValue("@balqty", itemsstock_id)
                            cmd5.Parameters.AddWithValue("@cost", cost)
                            cmd5.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                            cmd5.ExecuteNonQuery()
                        Case 999
                            ' A type 999 row at the start of an item resets the running figures
                            ' and writes nothing.
                            itemsstock_id = 0
                            cost = 0
                            TotalAmount = 0
                            Select Case .Item("qty")
                            End Select
                        Case Else
                            Select Case .Item("qty")
                                Case Is < 0 'Sale
                                    ' An item whose first line is a sale starts with a negative
                                    ' balance and takes that line's own landed rate as its cost.
                                    itemsstock_id = .Item("qty")
                                    cost = .Item("rate")
                                    TotalAmount = itemsstock_id * cost
                                    Dim cmd3 As New MySqlCommand("update saletax_D set balqty=@balqty,cost=@cost where saletaxD_id=@id", Common.conn)
                                    cmd3.Parameters.AddWithValue("@balqty", itemsstock_id)
                                    cmd3.Parameters.AddWithValue("@cost", cost)
                                    cmd3.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                                    cmd3.ExecuteNonQuery()

                                Case Is > 0 'Purchase
                                    itemsstock_id = .Item("qty")
                                    cost = .Item("rate")
                                    TotalAmount = itemsstock_id * cost
                                    Dim cmd4 As New MySqlCommand("update saletax_D set balqty=@balqty,cost=@cost where saletaxD_id=@id", Common.conn)
                                    cmd4.Parameters.AddWithValue("@balqty", itemsstock_id)
                                    cmd4.Parameters.AddWithValue("@cost", cost)
                                    cmd4.Parameters.AddWithValue("@id", .Item("itemsopening_id"))
                                    cmd4.ExecuteNonQuery()

                            End Select
                    End Select
                End If
                ' Shows the current item, voucher type and row key in the main window title as
                ' progress.
                mdiMain.Text = "The Retailer.Net-Basic (Processing-" & .Item("item_id") & "-" & .Item("vouchertype_id") & "-" & .Item("itemsopening_id") & ")"
                ' Kept for the item-change check on the next row.
                previous_item_id = .Item("item_id")
            End With
        Next i
        ' The loop only flushes when the item changes, so the last item is written here; with no
        ' rows at all this writes zeros for item_id 0.
        Dim cmd22 As New MySqlCommand("update items set current_balqty=@balqty,current_cost=@cost where item_id=@id", conn)
        cmd22.Parameters.AddWithValue("@balqty", itemsstock_id)
        cmd22.Parameters.AddWithValue("@cost", IIf(itemsstock_id < 0, 0, cost))
        cmd22.Parameters.AddWithValue("@id", previous_item_id)
        cmd22.ExecuteNonQuery()
        EndTime = Microsoft.VisualBasic.Now
        mdiMain.Text = "The Retailer.Net-Basic"
        ' Reports the start time, the end time and the elapsed seconds.
        MsgBox("Updation of Items Costing, finished" & vbCrLf & StartTime & vbCrLf & EndTime & vbCrLf & DateDiff(DateInterval.Second, StartTime, EndTime), MsgBoxStyle.Information)
    End Sub

End Module

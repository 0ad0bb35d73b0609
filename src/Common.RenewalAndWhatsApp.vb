' Shared helpers for three jobs: refreshing the current user's pending sale-tax detail rows in a
' temporary table, sending WhatsApp documents or text through a bot URL from settings, and
' renewing a subscription detail row. Before any WhatsApp request, the user's account expiry is
' checked on a separate MySQL server. Renewal reads the row's end date and uses leapyear_check so
' that a February 29 end stays valid. It then inserts a copied row for the new period, shortens
' the original and clears its due dates. When the row belongs to an existing customer, it also
' runs the accounting procedure for both rows.
Partial Module Common

    Enum Detail_EditStatus
        Original = 0
        Edited = 1
        Deleted = 2
        Inserted = 3
    End Enum

    ''' <summary>
    ''' Rebuilds tmp_pendingtrans_d for the current user. It first deletes rows linked to the user's
    ''' tmp_pendingtrans entries. It then inserts each sale-tax detail line of the current company
    ''' and fiscal year whose voucher type is in the given comma-separated list and whose dcd_id
    ''' points at one of those entries.
    ''' </summary>
    Public Sub Pending_TransDetails(ByVal DetailLinked_crosscheck_vouchertypeid As String)
        Dim SQLQuery, whereclause As String
        ' Every id is parsed as a whole number before it goes into the SQL text, so a non-numeric
        ' token raises an exception here and never reaches the database.
        Dim VoucherTypeIds As String = IntegerIdList(DetailLinked_crosscheck_vouchertypeid)

        whereclause = " and (saletax_m.VoucherType_Id in (" & VoucherTypeIds & ")) "
        SQLQuery = ""

        ' The source line's dcd_id is stored as m_saletaxd_id, the column the delete below matches
        ' against the user's tmp_pendingtrans rows. Rows come out ordered by voucher display id,
        ' then by line sequence.
        SQLQuery = "insert into tmp_pendingtrans_d (m_saletaxd_id,saletaxd_id,item_id,qty) " &
   "SELECT saletax_d.dcd_id,saletax_d.saletaxd_id, saletax_d.item_id, saletax_d.Qty " &
   " FROM  saletax_m " &
   " INNER Join saletax_d ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " &
   " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & " and saletax_m.vouchertype_id in (" & VoucherTypeIds & ")" &
   " and dcd_id in (select saletaxd_id from tmp_pendingtrans where user_id=" & CurrentUser_Id & ")" &
   " order by saletax_m.display_id, saletax_d.seq_id"

        ' This delete must run before the insert, because the freshly inserted rows match the same
        ' condition and would be removed as well; deleting first also keeps a rerun from
        ' duplicating rows.
        ExecuteQuery("delete from tmp_pendingtrans_d where m_saletaxd_id in (select saletaxd_id from tmp_pendingtrans where user_id =" & CurrentUser_Id & ")")

        ExecuteQuery(SQLQuery)
    End Sub

    ''' <summary>
    ''' Normalises a comma-separated id list: tokens are trimmed, blank ones are dropped and each is
    ''' parsed with the invariant culture, so " 3, 12 ,,7" becomes "3,12,7" and Nothing becomes an
    ''' empty string. A token such as "x", or one outside the Long range, makes Long.Parse throw.
    ''' </summary>
    Private Function IntegerIdList(ByVal ids As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        If ids Is Nothing Then Return ""
        For Each token As String In ids.Split(","c)
            If token.Trim() <> "" Then
                parts.Add(Long.Parse(token.Trim(), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return String.Join(",", parts)
    End Function


    ''' <summary>
    ''' Sends a document link with a caption to one phone number through the bot, but only after
    ''' confirming the logged-in user has an unexpired WhatsApp account. The bot's reply is shown in
    ''' a message box.
    ''' </summary>
    Public Sub Whatsapp_Doc2(ByVal Doc2Attach As String, ByVal NumberWithoutZero As String, ByVal ApiKey As String, Optional ByVal TextToSend As String = "Belralix")
        Dim constr As String = "server=" & My.Settings.WaAccount_Server & ";uid=wa;pwd=<password>;CharacterSet=utf8;database=belralix;"
        Dim con As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection(constr)
        Dim myDA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim myDS As DataSet

        con.Open()

        ' The account is looked up by the id typed on the login form. Expiry is compared with
        ' now() from the application database, so the database server's clock decides, not the
        ' local one.
        Dim waCmd As New MySql.Data.MySqlClient.MySqlCommand("select wa_exp from wa where user_name=@user_name", con)
        waCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        myDA = New MySql.Data.MySqlClient.MySqlDataAdapter(waCmd)
        myDS = New DataSet
        myDA.Fill(myDS, "wa")
        ' A missing account row stops the send, and so does an expiry earlier than the current
        ' time.
        If myDS.Tables(0).Rows.Count > 0 Then
            If MyDataSet("select now() from coa limit 1", "coa").Tables(0).Rows(0)(0) > myDS.Tables(0).Rows(0)(0) Then
                MsgBox("WA-Account Expired", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Else
            MsgBox("WA-Account doesn't exist", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A request is made only for a number that check4validnumber accepts; otherwise the method
        ' ends without any message.
        If Not check4validnumber(NumberWithoutZero) Then
        Else
            Dim Msg As String
            ' The number is expected without its leading zero because the fixed +92 prefix is put
            ' in front of it. The apikey, recipient, document and text values are joined into the
            ' query string as given.
            Dim url As String = My.Settings.WhatsAppTextMeBot_Url & "?apikey=" & ApiKey & "&recipient=+92" & NumberWithoutZero & "&document=" & Doc2Attach & "&text=" & TextToSend
            Dim client As New System.Net.WebClient

            Msg = client.DownloadString(url)

            ' The bot answers with HTML; InnerText strips the markup so the message box shows
            ' readable text.
            Dim htmlDocument As HtmlAgilityPack.HtmlDocument
            htmlDocument = New HtmlAgilityPack.HtmlDocument()
            htmlDocument.LoadHtml(Msg)
            Msg = htmlDocument.DocumentNode.InnerText

            Msg = Replace(Msg, "<(.|n)*?>", String.Empty).Replace("&nbsp", "")

            MsgBox(NumberWithoutZero & vbCrLf & Msg, vbOKOnly)

            client.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Performs the same account check and request as Whatsapp_Doc2, but the query string carries
    ''' only the text, and "&amp;emsp;" is also stripped from the reply.
    ''' </summary>
    Public Sub WhatsApp_Text2(ByVal MessageText As String, ByVal NumberWithoutZero As String, ByVal ApiKey As String)
        Dim constr As String = "server=" & My.Settings.WaAccount_Server & ";uid=wa;pwd=<password>;CharacterSet=utf8;database=belralix;"
        Dim con As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection(constr)
        Dim myDA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim myDS As DataSet

        con.Open()

        Dim waCmd As New MySql.Data.MySqlClient.MySqlCommand("select wa_exp from wa where user_name=@user_name", con)
        waCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        myDA = New MySql.Data.MySqlClient.MySqlDataAdapter(waCmd)
        myDS = New DataSet
        myDA.Fill(myDS, "wa")
        If myDS.Tables(0).Rows.Count > 0 Then
            If MyDataSet("select now() from coa limit 1", "coa").Tables(0).Rows(0)(0) > myDS.Tables(0).Rows(0)(0) Then
                MsgBox("WA-Account Expired", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Else
            MsgBox("WA-Account doesn't exist", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not check4validnumber(NumberWithoutZero) Then
        Else
            Dim url As String = My.Settings.WhatsAppTextMeBot_Url & "?apikey=" & ApiKey & "&recipient=+92" & NumberWithoutZero & "&text=" & MessageText
            Dim client As New System.Net.WebClient

            Dim Msg As String = client.DownloadString(url)

            Dim htmlDocument As HtmlAgilityPack.HtmlDocument
            htmlDocument = New HtmlAgilityPack.HtmlDocument()
            htmlDocument.LoadHtml(Msg)
            Msg = htmlDocument.DocumentNode.InnerText

            Msg = Replace(Msg, "<(.|n)*?>", String.Empty).Replace("&nbsp", "").Replace("&emsp;", "")

            MsgBox(NumberWithoutZero & vbCrLf & Msg, vbOKOnly)

            client.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Applies the Gregorian leap-year rule: divisible by 4 and not by 100, or divisible by 400.
    ''' For 1900, yr4 and yr100 are both 0 and yr400 is 300, so the result is False; for 2000, yr400
    ''' is 0, so the result is True.
    ''' </summary>
    Public Function leapyear_check(v_year As Integer)
        Dim yr4 As Object = v_year Mod 4 : Dim yr100 As Object = v_year Mod 100 : Dim yr400 As Object = v_year Mod 400
        If ((yr4 = 0 And Not yr100 = 0) Or yr400 = 0) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Renews one subscription detail. A copy of the row at NewRate covers YearsExtension years,
    ''' starting right after the original's end-date anniversary in ActiveOn's year, and the
    ''' original row is cut to end at that point.
    ''' </summary>
    Public Sub Subscription_YearlyRewal(ByVal subscriptiond_id As Long, ByVal YearsExtension As Integer, ByVal NewRate As Decimal, ByVal ActiveOn As Date)

        ' Column 1 is Subscription_EndingDate; its month and day, combined with ActiveOn's year,
        ' give the cut-off.
        Dim tmpds As DataSet = MyDataSet("Select Subscription_StartingDate, Subscription_EndingDate from subscription_d where subscriptiond_id=" & subscriptiond_id, "subscription_d")
        Dim cmd As Object
        Dim NewRDetail_id As Long
        Dim p0, p1, p2 As Object
        Dim NewEndDate As Date
        Dim NewStartDate As Object
        Dim NewEndDate1 As Object

        ' A February 29 end is moved to February 28 because ActiveOn's year may not be a leap
        ' year, and the built date would then be invalid.
        If leapyear_check(Year(tmpds.Tables(0).Rows(0)(1))) = True And Month(tmpds.Tables(0).Rows(0)(1)) = 2 And DateAndTime.Day(tmpds.Tables(0).Rows(0)(1)) = 29 Then
            ' The text is built as month/day/year with the time 23:59:59 and then converted to
            ' Date. For example, an end of June 30 with ActiveOn in year Y gives June 30 of Y at
            ' 23:59:59.
            NewEndDate = Month(tmpds.Tables(0).Rows(0)(1)) & "/" & 28 & "/" & Year(ActiveOn) & " 23:59:59"
        Else
            NewEndDate = Month(tmpds.Tables(0).Rows(0)(1)) & "/" & DateAndTime.Day(tmpds.Tables(0).Rows(0)(1)) & "/" & Year(ActiveOn) & " 23:59:59"
        End If

        ' Adding one second gives midnight of the next day, such as July 1 of Y at 00:00:00, so
        ' the new period starts exactly where the old one ends.
        NewStartDate = DateAdd(DateInterval.Second, 1, NewEndDate)

        ' Adding the years and stepping back one second gives, for YearsExtension 2, June 30 of
        ' Y+2 at 23:59:59.
        NewEndDate1 = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Year, YearsExtension, NewStartDate))

        ' The insert copies every billing column from the original row; only the two dates and the
        ' rate are replaced.
        ExecuteQuery("Insert into subscription_d (subscriptionm_id, subscribable_id, Subscription_StartingDate, Subscription_EndingDate, qty, SubscriptionBillingMethod_Detail, rate, disc_percent, disc_value, tax_percent, tax_value, seq_Id) " &
                     " select subscriptionm_id, subscribable_id, '" & MySqlDateTime(NewStartDate) & "','" & MySqlDateTime(NewEndDate1) & "', qty, SubscriptionBillingMethod_Detail, " & NewRate & ", disc_percent, disc_value, tax_percent, tax_value, seq_Id from subscription_d where subscriptiond_id=" & subscriptiond_id)

        ' The second procedure call below passes NewRDetail_id - 1 as the id of the row just
        ' inserted, so this lookup must come after the insert.
        NewRDetail_id = NextAvailableID("subscription_d", "subscriptiond_id", "")

        ' The original row now ends at NewEndDate, one second before the copied row starts.
        ExecuteQuery("Update subscription_d set Subscription_EndingDate='" & MySqlDateTime(NewEndDate) & "' where subscriptiond_id=" & subscriptiond_id)

        ' The original row's due dates are deleted because its period has changed.
        Dim tmpds1 As DataSet = MyDataSet("select ifnull(count(subscriptiond_id),0) from subscription_duedates where subscriptiond_id=" & subscriptiond_id, "subscription_duedates")
        If tmpds1.Tables(0).Rows(0)(0) > 0 Then
            ExecuteQuery("delete from subscription_duedates where subscriptiond_id=" & subscriptiond_id)
        End If

        ' The accounting procedure runs only when the subscription's customer_id matches a row in
        ' customers.
        Dim tmpds2 As DataSet = MyDataSet("select ifnull(count(customer_id),0) from customers where customer_id=(select  customer_id " &
       "FROM subscription_m" &
       " inner join subscription_d on subscription_m.subscriptionm_id=subscription_d.subscriptionm_id" &
       " where subscription_d.subscriptiond_id=" & subscriptiond_id & ")", "customers")

        If tmpds2.Tables(0).Rows(0)(0) > 0 Then

            ' proc_AccSubscriptionTrans is called first for the original row and then for the new
            ' one. Both calls use the same fixed from/to window and the shared conn connection,
            ' with no command timeout.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_AccSubscriptionTrans", conn)
            cmd.CommandType = Data.CommandType.StoredProcedure
            cmd.CommandTimeout = 0
            p0 = cmd.Parameters.Add("v_subscriptiond_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            p1 = cmd.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p2 = cmd.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p0.Value = subscriptiond_id
            p1.Value = MySqlDateTime("01/01/2009")
            p2.Value = MySqlDateTime("01/01/2030")
            cmd.ExecuteNonQuery()

            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_AccSubscriptionTrans", conn)
            cmd.CommandType = Data.CommandType.StoredProcedure
            cmd.CommandTimeout = 0
            p0 = cmd.Parameters.Add("v_subscriptiond_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            p1 = cmd.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p2 = cmd.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p0.Value = NewRDetail_id - 1
            p1.Value = MySqlDateTime("01/01/2009")
            p2.Value = MySqlDateTime("01/01/2030")
            cmd.ExecuteNonQuery()

        End If

    End Sub

End Module

' Holds application-wide state that the rest of the program reads and writes: the shared MySQL and
' SQL Server connections and connection strings, the current user, company and fiscal year, and
' many *_Id and *_Bounded settings. The helpers here do several jobs. They register a MySQL ODBC
' data source in the registry, with MakeMySQLDSN first clearing the old key through
' DeleteRegistrySubKey. They format and parse money values, select combo or list items by id or
' text, and work out next ids from MAX or AUTO_INCREMENT. They bind lookup tables to list controls
' and spell an amount in Rupees and Paisas. SpellNumber cuts the number into three-digit groups,
' which GetHundreds and GetTens turn into words.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO
Imports slcMultiCombo
Imports ThoughtWorks.QRCode.Codec
Imports BarcodeLib
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web.Script.Serialization
Imports System.Management
Imports System.Security.Cryptography
Imports Ionic.Zip

Partial Module Common
    ''' <summary>
    ''' Shared MySQL connection; FillListBox runs its query on it, so that query shares this
    ''' connection's state with every other user of conn.
    ''' </summary>
    Public conn As New MySqlConnection
    Public MsSqlConn As New SqlConnection
    Public myConnectionString As String
    Public MsConnectionString As String
    Public myConnectionString_Cloud As String
    Public myConnectionString_Log As String
    Public conn_Cloud As New MySqlConnection
    Public conn_Log As New MySqlConnection
    ''' <summary>
    ''' Picks the registry hive in MakeMySQLDSN: False writes the DSN under LocalMachine, True under
    ''' CurrentUser.
    ''' </summary>
    Public b64 As Boolean = False
    Public CurrentUser_Id As Integer
    Public Global_FiscalYearId As Integer
    Public Global_CompanyId As Integer
    Public Global_FiscalYearStartingFrom As Date
    Public Global_FiscalYearStartingTo As Date
    Public Global_BureauId As Integer
    Public Global_ReporterId As Integer
    Public AutoCascadeWindow As Integer

    Public DbVersion As String
    Public MySqlNow As Date

    Public sqlCmd_Units As New MySqlCommand
    Public ds_Units As New DataSet
    Public da_Units As New MySqlDataAdapter

    Public App_Title As String

    Public IdM_Clipboard As Integer
    Public DefaultTransactionToOpen_Id As Long

    Public CustIdM_Clipboard As Integer

    Public FiscalYear_id As Integer
    Public FiscalYear_Bounded As Integer
    Public Company_Id As Integer
    Public Company_Bounded As Integer
    Public LetterHead_Id As Integer
    Public LetterHead_Bounded As Integer
    Public Location_Bounded As Integer
    Public DeliveryRoute_Bounded As Integer
    Public Rep_Bounded As Integer

    Public BackDateEntry_DaysAllowed As Integer
    Public BackDateEntry_Allowed As Integer

    Public TimeServer_Name As String
    Public TimeServer_Bounded As Integer

    Public Middleman_Bounded As Integer
    Public PaymentTerm_Id As Integer
    Public PaymentTerm_Bounded As Integer
    Public Currency_Bounded As Integer

    Public BackupEmailSending_Enabled As Integer
    Public BackupEmailSending_Time
    Public BackupEmailSending_GmailId As String
    Public BackupEmailSending_GmailPassword As String
    Public BackupEmailSending_SendToEmailAddress As String

    Public Cash_Bounded As Integer
    Public Bank_Bounded As Integer
    Public Deduction_Bounded As Integer
    Public BackupSendingMethod_Id As Integer
    Public BackupFtp_Path As String
    Public BackupFtpUser_Id As String
    Public BackupFtpPassword As String
    Public BackupLocalFolderName As String

    Public GL_Included As Integer

    Public Inventory_Included As Integer

    Public FinancialsTable_Name As String
    Public StocksTable_Name As String

    Public Subscription_Included As Integer

    Public WA_api_TypeId As Integer
    Public WA_api_Param1 As String
    Public WA_api_Param2 As String

    Public companies_CellNo As String

    Public Tag_Id As Long
    Public tag_Visible_User As Integer
    Public Consultant_Bounded As Integer
    Public Consultant_Id As Long
    Public Location_Id As Long
    Public Rep_Id As Long
    Public Middleman_Id As Long
    Public Currency_Id As Long
    Public Cash_Id As Long
    Public Bank_Id As Long
    Public Deduction_Id As Long

    Public audituser_enabled As Integer

    Public DeliveryRoute_Id As Long


    Private Col, Row As Integer



    Public Function MakeMySQLDSN(ByVal DB_Name As String, ByVal DSN As String, ByVal Description As String, _
                           ByVal Driver_Name As String, ByVal userid As String, ByVal password As String, _
                           ByVal Server_Name As String, ByVal port As String, ByVal stroption As String, _
                           Optional ByVal stmt As String = "") _
                           As Boolean
        Dim blnMySQLDSNCreated As Boolean = True
        Dim MyKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim Path As String = String.Empty
        Dim ParentPath As String = String.Empty
        Dim Key As Microsoft.Win32.RegistryKey

        ' Both branches build the same paths and differ only in hive; Case 0 matches False because
        ' VB treats False and 0 as equal in this comparison.
        Select Case b64
            Case 0
                MyKey = Microsoft.Win32.Registry.LocalMachine
                Path = "SOFTWARE\ODBC\ODBC.INI\" & DSN
                ParentPath = "SOFTWARE\ODBC\ODBC.INI\ODBC Data Sources"
            Case True
                MyKey = Microsoft.Win32.Registry.CurrentUser
                Path = "SOFTWARE\ODBC\ODBC.INI\" & DSN
                ParentPath = "SOFTWARE\ODBC\ODBC.INI\ODBC Data Sources"
        End Select

        Try
            ' Clears any existing DSN of the same name so old values do not survive; a failed
            ' delete is ignored because DeleteRegistrySubKey returns False instead of throwing.
            DeleteRegistrySubKey(MyKey, Path)
            Key = MyKey.CreateSubKey(Path)
            ' Write required values
            Key.SetValue("Database", DB_Name)
            Key.SetValue("Description", Description)
            Key.SetValue("Driver", Driver_Name)
            Key.SetValue("Option", stroption)
            Key.SetValue("Password", password)
            Key.SetValue("Port", port)
            Key.SetValue("Server", Server_Name)
            Key.SetValue("Stmt", stmt)
            Key.SetValue("User", userid)
            Key.Close()
            MyKey.Close()
            Key = MyKey.CreateSubKey(ParentPath)
            ' Lists the DSN under ODBC Data Sources with the fixed driver name "MySQL ODBC 5.1
            ' Driver", whatever Driver_Name was passed; it is the same name checkMySQLDriver looks
            ' up.
            Key.SetValue(DSN, "MySQL ODBC 5.1 Driver")
            Key.Close()
            MyKey.Close()
        Catch ex As Exception
            ' Any registry error, such as lacking write access to LocalMachine, is shown to the
            ' user and makes the function return False.
            MsgBox(ex.Message)
            blnMySQLDSNCreated = False
        End Try
        Return blnMySQLDSNCreated
    End Function

    ''' <summary>
    ''' Looks up the 5.1 driver's ODBCINST key; when it has values, the key's Driver value is copied
    ''' into DriverODBC and True is returned.
    ''' </summary>
    Public Function checkMySQLDriver(ByRef DriverODBC As String) As Boolean
        Dim myKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim Path As String = "SOFTWARE\ODBC\ODBCINST.INI\MySQL ODBC 5.1 Driver"
        Try
            Dim Key As Microsoft.Win32.RegistryKey = myKey.OpenSubKey(Path)
            ' Check if Key exists.
            If Key.ValueCount > 0 Then
                DriverODBC = CType(Key.GetValue("Driver"), String)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Opens the subkey writable, then deletes it along with its values; any exception, including a
    ''' key that is not there, is caught and gives False.
    ''' </summary>
    Public Function DeleteRegistrySubKey(ByVal MainKey As Microsoft.Win32.RegistryKey, ByVal sKey As String) As Boolean
        Try
            Dim Key As Microsoft.Win32.RegistryKey = MainKey.OpenSubKey(sKey, True)
            If Not (sKey Is Nothing) Then
                MainKey.DeleteSubKey(sKey, True)
                Return True
            Else
                Throw New Exception("The SubKey provided doesn't exist. Please check your entry and try again.")
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a MySQL-style "year-month-day hour:minute:second" string with no zero padding, so a
    ''' time of 9:07:03 is written as 9:7:3; months and days are likewise unpadded.
    ''' </summary>
    Public Function MySqlDateTime(ByVal StandardDateTime As Date) As String
        Return Year(StandardDateTime) & "-" & Month(StandardDateTime) & "-" & DateAndTime.Day(StandardDateTime) & " " & Hour(StandardDateTime) & ":" & Minute(StandardDateTime) & ":" & Second(StandardDateTime)
    End Function

    ''' <summary>
    ''' Disables the control but sets white background and black text explicitly, so a locked box
    ''' keeps the same colors as one unlocked by UnLockTextbox.
    ''' </summary>
    Public Sub LockTextbox(ByVal TextBoxname As Control)
        TextBoxname.Enabled = False
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black
    End Sub

    Public Sub UnLockTextbox(ByVal TextBoxname As Control)
        TextBoxname.Enabled = True
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Gathers every open form except MDIMAIN (compared upper-cased) into an array first and only
    ''' then disposes them, because disposing inside the For Each would change OpenForms while it is
    ''' being enumerated. The array has Count+1 slots and is filled from index 1, so it always has
    ''' room.
    ''' </summary>
    Public Sub CloseActiveForms()
        Dim MyForm As Form
        Dim FormList(My.Application.OpenForms.Count) As Form
        Dim Scount As Integer = 0
        For Each MyForm In My.Application.OpenForms
            If UCase(MyForm.Name) <> "MDIMAIN" Then
                Scount += 1
                FormList(Scount) = MyForm
            End If
        Next

        For i As Integer = 1 To Scount
            FormList(i).Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Groups thousands and keeps two decimals; 1234567.5 gives "1,234,567.50", and 0.5 gives
    ''' "0.50" because of the "0" before the point.
    ''' </summary>
    Public Function MyConvertToCurrency(ByVal DecimalFigure As Decimal) As String
        Dim MoneyFigure As String = ""
        MoneyFigure = Format(Decimal.Parse(DecimalFigure), "###,###,###,###,##0.00")
        Return MoneyFigure
    End Function

    Public Function MyConvertToCurrency1(ByVal DecimalFigure As Decimal) As String
        Dim MoneyFigure As String = ""
        ' Two decimals with no grouping: 1234.5 gives "1234.50".
        MoneyFigure = Format(Decimal.Parse(DecimalFigure), "0.00")
        Return MoneyFigure
    End Function

    Public Function MyConvertToCurrency4(ByVal DecimalFigure As Decimal) As Decimal
        Dim MoneyFigure As Decimal
        ' Rounds to four places through the formatted string, then converts that text back to
        ' Decimal for the return value.
        MoneyFigure = Format(Decimal.Parse(MyConvertToDecimal(DecimalFigure)), "###,###,###,###,##0.0000")
        Return MoneyFigure
    End Function

    Public Function MyConvertToCurrency_X(ByVal DecimalFigure As Decimal, ByVal X_Decimals As Integer) As String
        Dim MoneyFigure As String = ""
        ' Appends X_Decimals zeros after the point, so X_Decimals = 3 turns 2.5 into "2.500".
        MoneyFigure = Format(Decimal.Parse(DecimalFigure), "###,###,###,###,##0." & StrDup(X_Decimals, "0"))
        Return MoneyFigure
    End Function


    ''' <summary>
    ''' Removes commas, spaces and line breaks before IsNumeric, so "1,234 .50" becomes 1234.50.
    ''' Empty or non-numeric text returns 0 instead of raising an error.
    ''' </summary>
    Public Function MyConvertToDecimal(ByVal StringFigure As String) As Decimal
        Dim DecimalFigure As String
        If IsDBNull(StringFigure) Or Len(StringFigure) = 0 Then
            MyConvertToDecimal = 0
            Exit Function
        End If

        DecimalFigure = Replace(StringFigure, ",", "")
        DecimalFigure = Replace(DecimalFigure, " ", "")
        DecimalFigure = Replace(DecimalFigure, vbCrLf, "")
        DecimalFigure = Replace(DecimalFigure, vbCr, "")
        DecimalFigure = Replace(DecimalFigure, vbLf, "")
        If IsNumeric(DecimalFigure) Then
            Return CDec(DecimalFigure)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Each item must be indexable, with its id at index 0 (for example a bound row). Only the
    ''' first matching item is checked; items already checked stay checked.
    ''' </summary>
    Public Sub ShowListBoxText(ByVal Cmb As CheckedListBox, ByVal Id As Long)
        If Cmb Is Nothing Then Exit Sub
        With Cmb
            Dim i As Long
            Dim q As Object
            For i = 0 To Cmb.Items.Count - 1
                q = Cmb.Items.Item(i)
                If CLng(q(0)) = Id Then
                    Cmb.SetItemChecked(i, CheckState.Checked)
                    Exit For
                End If
            Next
            ' When the loop runs to the end without Exit For, i equals Items.Count; that is how
            ' "not found" is detected before the selection is cleared.
            If i >= Cmb.Items.Count Then Cmb.SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Selects the first item whose index-0 value equals Id; no match, or an empty list, leaves the
    ''' selection at -1.
    ''' </summary>
    Public Sub ShowComboText(ByVal Cmb As ComboBox, ByVal Id As Long)
        If Cmb Is Nothing Then Exit Sub
        With Cmb
            Dim i As Long
            Dim q As Object
            For i = 0 To Cmb.Items.Count - 1
                q = Cmb.Items.Item(i)
                If CLng(q(0)) = Id Then
                    Cmb.SelectedIndex = i
                    Exit For
                End If
            Next
            If i >= Cmb.Items.Count Then Cmb.SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Compares each item itself with Txt, so it suits combos filled with plain strings. DoEvents
    ''' lets pending UI messages run before the selection changes and fires its events.
    ''' </summary>
    Public Sub ShowComboText_byName(ByVal Cmb As ComboBox, ByVal Txt As String)
        If Cmb Is Nothing Then Exit Sub

        With Cmb
            Dim i As Integer

            For i = 0 To Cmb.Items.Count - 1
                If Cmb.Items.Item(i) = Txt Then
                    System.Windows.Forms.Application.DoEvents()

                    Cmb.SelectedIndex = i
                    Exit For
                End If
            Next
            If i >= Cmb.Items.Count Then Cmb.SelectedIndex = -1
        End With


    End Sub

    ''' <summary>
    ''' Selects the first item whose index-1 column begins with Txt, so Txt is meant to be one
    ''' character; "A" picks the first name starting with A.
    ''' </summary>
    Public Sub ShowComboText_byNameFirstCharacter(ByVal Cmb As ComboBox, ByVal Txt As String)
        If Cmb Is Nothing Then Exit Sub

        With Cmb
            Dim i As Integer

            For i = 0 To Cmb.Items.Count - 1
                If Left(Cmb.Items.Item(i)(1), 1) = Txt Then
                    System.Windows.Forms.Application.DoEvents()

                    Cmb.SelectedIndex = i
                    Exit For
                End If
            Next

            If i >= Cmb.Items.Count Then Cmb.SelectedIndex = -1


        End With


    End Sub

    ''' <summary>
    ''' Reads the table's AUTO_INCREMENT counter for the current database from information_schema,
    ''' escaping the name as a string literal. It returns the value from the last row, or 0 when no
    ''' such table exists.
    ''' </summary>
    Public Function NextAvailableID_AutoIncre(ByVal tbl_Name As String) As Long
        Dim ds As DataSet = MyDataSet("SELECT AUTO_INCREMENT FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" & MySqlHelper.EscapeString(If(tbl_Name, "")) & "'", tbl_Name)

        If ds.Tables(0).Rows.Count > 0 Then
            Dim ID As Long = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)(0)
            Return ID

        Else
            Return 0
        End If
    End Function

    Public Function NextAvailableID(ByVal tbl_Name As String, ByVal Id_FieldName As String, Optional ByVal Where As String = "") As Long
        ' Returns MAX+1, and ifnull turns an empty table into 0 so the first id is 1. Where is
        ' appended unchanged, so it must start with WHERE when given.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(MAX(" & Id_FieldName & "),0) AS Expr1 FROM " & tbl_Name & " " + Where, tbl_Name)
        NextAvailableID = ds.Tables(0).Rows(0)(0)
        If IsNumeric(NextAvailableID) Then NextAvailableID = NextAvailableID + 1 Else NextAvailableID = 1
    End Function

    Public Function NextAvailableIDMsSql(ByVal tbl_Name As String, ByVal Id_FieldName As String, Optional ByVal Where As String = "") As Long
        ' SQL Server variant with no ifnull: an empty table makes MAX return DBNull, which
        ' IsNumeric rejects, so the result is 1. ExecuteScalar needs MsSqlConn to be open already.
        Dim ComFind_ As New SqlCommand("SELECT MAX(" & Id_FieldName & ") AS Expr1 FROM " & tbl_Name & " " + Where, MsSqlConn)

        Dim MaxId As Object = ComFind_.ExecuteScalar
        If IsNumeric(MaxId) Then NextAvailableIDMsSql = MyConvertToDecimal(MaxId) + 1 Else NextAvailableIDMsSql = 1
    End Function

    ''' <summary>
    ''' Opens and disposes its own connection instead of using the shared conn. A non-empty
    ''' ItemTextToAdd adds one UNION row with id 99999, and the DataSet itself is bound, using the
    ''' member names exactly as passed.
    ''' </summary>
    Public Sub FillComboBox_SeperateConn(ByVal Cmbo As ComboBox, ByVal TblName As String, ByVal idField As String, ByVal NameField As String, ByVal SeperateConn As Boolean, Optional ByVal Where As String = "", Optional ByVal ItemTextToAdd As String = "")
        Dim MyConn As New MySqlConnection(myConnectionString)

        MyConn.Open()

        Dim MyCmd As New MySqlCommand("SELECT " & idField & "," & NameField & " FROM " & TblName & " " & Where & IIf(ItemTextToAdd = "", "", " union select 99999,'" & MySqlHelper.EscapeString(If(ItemTextToAdd, "")) & "'"), MyConn)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' A timeout of 0 makes the command wait without limit.
        MyCmd.CommandTimeout = 0

        da.SelectCommand = MyCmd
        da.Fill(ds, TblName)

        Cmbo.DataSource = ds
        Cmbo.DisplayMember = NameField
        Cmbo.ValueMember = idField

        MyConn.Close()
        MyConn.Dispose()
    End Sub

    Public Sub FillComboBox(ByVal Cmbo As ComboBox, ByVal TblName As String, ByVal idField As String, ByVal NameField As String, Optional ByVal Where As String = "", Optional ByVal ItemTextToAdd As String = "")
        ' The extra ItemTextToAdd row gets id 0 here, not 99999, and Where is appended unchanged.
        Dim DS As DataSet = MyDataSet("SELECT " & idField & "," & NameField & " FROM " & TblName & " " & Where & IIf(ItemTextToAdd = "", "", " union select 0,'" & MySqlHelper.EscapeString(If(ItemTextToAdd, "")) & "'"), TblName)
        ' Bound to the table itself with plain column names: Mono's ComboBox does not follow a
        ' "table.column" member path into a DataSet (its items would be the DataSet's tables).
        Cmbo.DataSource = DS.Tables(0)
        ' Removes any "table." prefix, so "c.Name" becomes "Name", matching the result column name
        ' the bound table uses.
        Cmbo.DisplayMember = Mid(NameField, InStrRev(NameField, ".") + 1)
        Cmbo.ValueMember = Mid(idField, InStrRev(idField, ".") + 1)
    End Sub

    ''' <summary>
    ''' obj is late-bound, so any control exposing DataSource, DisplayMember and ValueMember works.
    ''' The query runs on the shared conn, and the extra row gets id 99999.
    ''' </summary>
    Public Sub FillListBox(ByVal obj As Object, ByVal TblName As String, ByVal idField As String, ByVal NameField As String, Optional ByVal Where As String = "", Optional ByVal ItemTextToAdd As String = "")
        Dim MyCmd As New MySqlCommand("SELECT " & idField & "," & NameField & " FROM " & TblName & " " & Where & IIf(ItemTextToAdd = "", "", " union select 99999,'" & MySqlHelper.EscapeString(If(ItemTextToAdd, "")) & "'"), conn)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        MyCmd.CommandTimeout = 0

        da.SelectCommand = MyCmd
        da.Fill(ds, TblName)

        ' Bound to the table itself with plain column names, as in FillComboBox (Mono's lists do
        ' not follow a "table.column" member path into a DataSet).
        obj.DataSource = ds.Tables(0)
        obj.DisplayMember = Mid(NameField, InStrRev(NameField, ".") + 1)
        obj.ValueMember = Mid(idField, InStrRev(idField, ".") + 1)
    End Sub

    ''' <summary>
    ''' Splits on commas, so "a,b" gives {"a","b"}; empty pieces are kept.
    ''' </summary>
    Private Function SplitStringIntoArray(ByVal StringToSplit As String)
        Dim Splits() As String
        Splits = StringToSplit.Split(",")
        Return Splits
    End Function

    ''' <summary>
    ''' Place(1) is left empty so the lowest group has no suffix. For "1234.5" the fraction becomes
    ''' cents text "50", then groups are taken from the right: "234" with no suffix, then "1"
    ''' followed by " Thousand ".
    ''' </summary>
    Public Function SpellNumber(ByVal MyNumber As String, ByVal DollarCentBoth As Boolean) As String
        Dim Dollars, Cents, Temp As String
        Dim DecimalPlace, Count As Integer
        Dim Place(9) As String
        Dim Final As String = ""
        Dim Current As String = ""

        Place(2) = " Thousand "
        Place(3) = " Million "
        Place(4) = " Billion "
        Place(5) = " Trillion "
        ' String representation of amount.
        MyNumber = Trim(Str(MyNumber))
        ' Position of decimal place 0 if none.
        DecimalPlace = InStr(MyNumber, ".")
        ' Convert cents and set MyNumber to dollar amount.
        If DecimalPlace > 0 Then
            ' Pads the fraction to two digits and cuts off the rest, so ".5" reads as 50 paisas
            ' and ".567" as 56.
            Cents = GetTens(Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2))
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))
        End If

        Count = 1
        ' Peels three digits at a time from the right; Count picks the suffix, so the fourth group
        ' gets " Billion ". Groups that spell to nothing add neither words nor suffix.
        Do While MyNumber <> ""
            Temp = GetHundreds(Right(MyNumber, 3))
            If Temp <> "" Then Final = Temp & Place(Count) & Final
            If Len(MyNumber) > 3 Then
                MyNumber = Left(MyNumber, Len(MyNumber) - 3)
            Else
                MyNumber = ""
            End If
            Count = Count + 1
        Loop

        ' No words at all gives "No Rupees", and a lone "One" still takes the plural "Rupees".
        Select Case Final
            Case ""
                Final = "No Rupees"
            Case "One"
                Final = "One Rupees"
            Case Else
                Final = Final & " Rupees"
        End Select

        ' With no decimal point Cents is never assigned; VB compares Nothing equal to "", so the
        ' result reads " and No Paisas".
        Select Case Cents
            Case ""
                Cents = " and No Paisas"
            Case "One"
                Cents = " and One Paisa"
            Case Else
                Cents = " and " & Cents & " Paisas"
        End Select

        ' When DollarCentBoth is False, only the rupee part is returned.
        If DollarCentBoth Then
            SpellNumber = Final & Cents
        Else
            SpellNumber = Final
        End If

    End Function

    ' Converts a number from 100-999 into text
    Private Function GetHundreds(ByVal MyNumber As String) As String
        ' An all-zero group returns "", so the middle groups of 1000000 add nothing. Shorter
        ' groups are left-padded, so "5" becomes "005".
        Dim Result As String = ""

        If MyConvertToDecimal(MyNumber) = 0 Then Return ""
        MyNumber = Right("000" & MyNumber, 3)

        ' Convert the hundreds place.
        If Mid(MyNumber, 1, 1) <> "0" Then
            Result = GetDigit(Mid(MyNumber, 1, 1)) & " Hundred "
        End If

        ' Convert the tens and ones place.
        If Mid(MyNumber, 2, 1) <> "0" Then
            ' A non-zero tens digit sends both digits to GetTens, which handles 10–19 as whole
            ' words. Otherwise only the ones digit is spelled.
            Result = Result & GetTens(Mid(MyNumber, 2))
        Else
            Result = Result & GetDigit(Mid(MyNumber, 3))
        End If

        Return Result
    End Function

    ' Converts a number from 10 to 99 into text.
    Private Function GetTens(ByVal TensText As String) As String
        Dim Result As String
        Result = ""           ' Null out the temporary function value.

        ' A leading 1 maps the whole two digits to a teen word. Any other first digit picks a tens
        ' word (empty for 0), and the ones digit is appended at the end.
        If MyConvertToDecimal(Left(TensText, 1)) = 1 Then   ' If value between 10-19...
            Select Case MyConvertToDecimal(TensText)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
                Case Else
            End Select
        Else   ' If value between 20-99...
            Select Case MyConvertToDecimal(Left(TensText, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
                Case Else
            End Select
            ' The ones digit is spelled separately and added after the tens word, so "45" becomes
            ' "Forty " followed by the word for 5.
            Result = Result & GetDigit(Right(TensText, 1))  ' Retrieve ones place.
        End If
        GetTens = Result
    End Function


End Module

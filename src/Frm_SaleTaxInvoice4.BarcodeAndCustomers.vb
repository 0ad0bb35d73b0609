' Customer picker lists are loaded from MySQL for the chosen fiscal year and company. Code 128
' barcode images are drawn and stored as temp_items rows with the picture bytes.
' GenerateBarcodes128 shows the image on the barcode control and saves it in the temp folder as
' "<text>.jpg". PrintBarcode calls it first, inserts rows whose ID is that same text, and then
' reads the file back by ID, so the file name and the ID must match. All queries share the form's
' conn connection and read the form's combo values and flags.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Either combo being non-numeric, such as when nothing is selected, stops the load,
        ' because both values are pasted straight into the SQL text.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        ' Only the values 0 and 1 fill the picker; any other value leaves its previous table in
        ' place.
        If Multidimensional_Address = 0 Then
            ' Filters are optional. The search clause is added only when text is typed. The
            ' letterhead filter applies when CustomersLetterheadLink_Enabled is nonzero. The zone
            ' filter applies when Zone_visible is 1 and the zone id is above 0.
            ' Party_VoucherTypeId sits inside IN (...), so it must be a comma-separated id list.
            Dim mainQueryCmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & IIf(SlcMultiCombo_Customer.MyText = "", "", " and (Customer_name like ?search or customer_cellno like ?search or ref like ?search)  ") & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(CustomersLetterheadLink_Enabled = 0, "", " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue) & IIf(Zone_visible = 1 And MyConvertToDecimal(SlcMultiCombo_Zone.MyId) > 0, " and customers.zone_id=" & MyConvertToDecimal(SlcMultiCombo_Zone.MyId), "") & " order by customers.customer_name", conn)
            ' The parameter is added even when the clause above is absent. Apostrophes are
            ' stripped, so typing O'Neil searches for "%ONeil%".
            mainQueryCmd.Parameters.AddWithValue("?search", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
            Dim dt As New DataTable
            Dim da As New MySqlDataAdapter
            da.SelectCommand = mainQueryCmd
            da.Fill(dt)
            SlcMultiCombo_Customer.Table = dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
        ElseIf Multidimensional_Address = 1 Then
            ' This branch always applies the name LIKE, so empty text becomes "%%" and matches
            ' every non-null name. The inner join keeps only customers whose Building_id matches a
            ' customer_type row, and both Building and Cust Type show that row's name.
            Dim mainQueryCmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like ?search and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            mainQueryCmd.Parameters.AddWithValue("?search", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
            Dim dt1 As New DataTable
            Dim da1 As New MySqlDataAdapter
            da1.SelectCommand = mainQueryCmd
            da1.Fill(dt1)
            SlcMultiCombo_Customer.Table = dt1
            SlcMultiCombo_Customer.DisplayMember = "id"
            ' Columns are listed in a different order here than in the other branch, with Address
            ' and Building before Contact.
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Address", "Building", "Contact"}
        End If
    End Sub
    Private Sub SlcMultiCombo_Customer2_Dropdown() Handles SlcMultiCombo_Customer2.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        ' This query matches the first branch but uses Cust2_VoucherTypeId and adds no letterhead
        ' or zone filter.
        Dim mainQueryCmd1 As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & IIf(SlcMultiCombo_Customer2.MyText = "", "", " and (Customer_name like ?search or customer_cellno like ?search or ref like ?search)  ") & " and customers.vouchertype_id in (" & Cust2_VoucherTypeId & ") " & " order by customers.customer_name", conn)
        mainQueryCmd1.Parameters.AddWithValue("?search", "%" & Replace(SlcMultiCombo_Customer2.MyText, "'", "") & "%")
        Dim dt1 As New DataTable
        Dim da1 As New MySqlDataAdapter
        da1.SelectCommand = mainQueryCmd1
        da1.Fill(dt1)
        SlcMultiCombo_Customer2.Table = dt1
        SlcMultiCombo_Customer2.DisplayMember = "id"
        SlcMultiCombo_Customer2.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub
    ''' <summary>
    ''' Draws a fixed 250 by 90 pixel Code 128 image with no text label.
    ''' </summary>
    Public Sub GenerateBarcodes128(ByVal TextToPrint As String)
        Dim b As New BarcodeLib.Barcode
        Dim imgH As Integer
        Dim imgW As Integer = Convert.ToInt32(250)
        imgH = Convert.ToInt32(90)
        b.Alignment = 0
        Dim type = BarcodeLib.TYPE.CODE128
        b.BarWidth = Nothing
        b.AspectRatio = Nothing
        b.IncludeLabel = False
        b.RotateFlipType = RotateFlipType.RotateNoneFlipNone
        b.LabelPosition = Nothing
        ' The control shows the encoded bitmap. SaveImage then writes that same image to the temp
        ' folder, named after the encoded text.
        barcode.BackgroundImage = b.Encode(type, TextToPrint, Color.Black, Color.White, imgW, imgH)
        b.SaveImage(System.IO.Path.GetTempPath & "\" & TextToPrint & ".jpg", 0)
    End Sub
    ''' <summary>
    ''' r is the grid row index and q is the number of identical rows to insert.
    ''' </summary>
    Private Sub PrintBarcode(ByVal r, ByVal q)
        Dim Part As String = ""
        Dim PartField As String = ""
        ' Row 0 holds column names and row 1 holds matching SQL literals; only columns 0 to 4 are
        ' used.
        Dim ItemDim(2, 5) As String
        Dim header1 As String

        GenerateBarcodes128(Grd_SaleTax.Rows(r).Cells("Trans #").Value)

        ItemDim(0, 0) = "id"
        ' id and part_no both take the row's Trans # value, the same text used for the image file
        ' name.
        ItemDim(1, 0) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_SaleTax.Rows(r).Cells("Trans #").Value)) & "'"
        ItemDim(0, 1) = "part_no"
        ItemDim(1, 1) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_SaleTax.Rows(r).Cells("Trans #").Value)) & "'"
        ' PrintType_Id picks the name text. For 158 it is the product name, a line break, the
        ' Attrib1 column as MM/yyyy, a space and the serial number.
        Select Case PrintType_Id
            Case 158
                ItemDim(0, 2) = "name"
                ItemDim(1, 2) = "'" & MySqlHelper.EscapeString(Grd_SaleTax.Rows(r).Cells("Item / Product Name").Value & vbNewLine & Format(CDate(Grd_SaleTax.Rows(r).Cells(Attrib1_Caption).Value), "MM/yyyy") & " " & Grd_SaleTax.Rows(r).Cells(SerialNumber_Caption).Value) & "'"
            Case 168
                ItemDim(0, 2) = "name"
                ItemDim(1, 2) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_SaleTax.Rows(r).Cells("Item / Product Name").Value)) & "'"

        End Select
        ItemDim(0, 3) = "mrp"
        ItemDim(1, 3) = 0
        ItemDim(0, 4) = "disc_rate"
        ItemDim(1, 4) = 0


        ' Builds a single value tuple, for example ('A1','A1','Pen',0,0).
        header1 = "("
        For i = 0 To 4
            header1 = header1 & IIf(header1 = "(", "", ",") & ItemDim(1, i)
        Next
        header1 = header1 & ")"
        ' Repeats the tuple q times, so q = 3 inserts three identical rows in one statement.
        For q = 1 To q
            Part = Part & IIf(Part = "", "", ",") & header1
        Next

        ' Gives the column list id,part_no,name,mrp,disc_rate, in the same order as the tuple.
        For w = 0 To 4
            PartField = PartField & IIf(PartField = "", "", ",") & ItemDim(0, w)

        Next

        ExecuteQuery("insert into temp_items (" & PartField & ") values " & Part)
        ' The distinct IDs cover the whole table, so rows left from earlier calls also have their
        ' images read again.
        Dim bds As DataSet = MyDataSet("select distinct ID from temp_items", "temp_items")

        For r = 0 To bds.Tables(0).Rows.Count - 1
            ' The path is built exactly as GenerateBarcodes128 built it, so each ID needs a
            ' matching .jpg file in the temp folder.
            Dim fs As New FileStream(Path.GetTempPath & "\" & bds.Tables(0).Rows(r)("ID") & ".jpg", FileMode.Open, FileAccess.Read)

            Dim l As UInteger = fs.Length
            Dim img(CInt(l) - 1) As Byte

            ' A single Read call is expected to fill the buffer, which is sized to the file
            ' length.
            fs.Read(img, 0, l)
            fs.Close()
            Dim obj = "update temp_items set pic = ?File where ID=?Id"
            Dim cmd As New MySqlCommand(obj, conn)
            cmd.Parameters.AddWithValue("?File", img)
            cmd.Parameters.AddWithValue("?Id", bds.Tables(0).Rows(r)("ID"))
            ' The WHERE on ID updates every copy inserted for that ID at once.
            cmd.ExecuteNonQuery()
        Next
    End Sub


End Class

' Lets a user who has the Edit right renumber one selected sale tax invoice, makes QR code images
' for an invoice, and stores such an image in the database. Renumbering writes the new number to
' the master, financials and stocks tables, then refills ds_saletax so the form shows the change.
' The QR routines save a JPG named after Txt_Id in the startup folder. Upload_QRCode reads that
' file back by the id it is given, so a QR routine must run first and both must use the same id.
Imports MySql.Data.MySqlClient
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util
Partial Public Class Frm_SaleTaxInvoice4

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field is Object, so each value keeps whatever type it was given and must be converted
    ''' before arithmetic or comparison.
    ''' </summary>
    Structure iDetail
        Dim Ref As Object

        Dim Weight As Object
        Dim barcode As Object
        Dim item_id As Object
        Dim ItemDisplay_Id As Object
        Dim item_name As Object
        Dim Units_id As Object
        Dim Units_name As Object
        Dim discounted_price As Object
        Dim retail_price As Object
        Dim MinSelling_price As Object
        Dim Current_Cost As Object
        Dim DiscPercent As Object
        Dim Disc2Percent As Object
        Dim TaxPercent As Object
        Dim Tax2Percent As Object
        Dim Wht1Percent As Object


        Dim UnitRateEqualTo As Object
        Dim TaxMethod_Id As Object
        Dim Tax_Multiplier As Object
        Dim Tax2_Multiplier As Object
        Dim Packing As Object
        Dim Size_Id As Object
        Dim SizeDisplay_Id As Object
        Dim Size_Name As Object
        Dim Color_Id As Object
        Dim ColorDisplay_Id As Object
        Dim Color_Name As Object
        Dim Qty2 As Object
        Dim Qty4 As Object
    End Structure

    Private Sub Tb_ActionChangeId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeId.Click
        ' The query returns a row only if the logged-in user has an Edit access row for the module
        ' whose id is this form's Tag. With no row, nothing is changed.
        Dim SearchRslts As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If SearchRslts.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim moid As String
        moid = ""
        ' Builds a comma-separated list of saletaxm_id values from the ticked grid rows.
        For i = 0 To Grd_Results.RowCount - 1
            Dim Sel_Flag As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
            If Sel_Flag = True Then
                moid = IIf(Len(moid) = 0, Grd_Results.Rows(i).Cells("saletaxm_id").Value, moid & "," & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
            End If
        Next

        ' Only a single ticked row gets past this check. InStr gives the comma's position, and any
        ' non-zero value counts as True. For example, "15,22" gives 3, so the sub exits.
        If moid = "" Or InStr(moid, ",") Then
            Exit Sub
        End If


        Dim newId As Int64 = 0
        ' The prompt is pre-filled with the current display id. A converted result of zero ends
        ' the sub without changes.
        newId = MyConvertToDecimal(InputBox("Enter new " & Lbl_FormCaption.Text & " Id", "Belralix Accounting", Txt_DisplayId.Text))
        If (Not IsNumeric(newId) Or newId = 0) Then
            Exit Sub
        End If

        For i = 0 To Grd_Results.RowCount - 1

            ' The three statements set the display number in the master table and in the financial
            ' ref and stock display_id rows for the same m_id. This keeps the tables in step. Each
            ' pass of the loop runs the same statements.
            ExecuteQuery("update saletax_m set display_id=" & newId & " where saletaxm_id in (" & moid & ")")
            ExecuteQuery("update " & Common.FinancialsTable_Name & " set ref=" & newId & " where m_id in (" & moid & ")")
            ExecuteQuery("update " & Common.StocksTable_Name & " set display_id=" & newId & " where m_id in (" & moid & ")")
        Next
        MessageBox.Show("Done", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The data set is cleared and refilled from the stored select command, so the grid
        ' reflects the new number.
        ds_saletax.Reset()
        da_saletax.SelectCommand = sqlCmd_saletax
        da_saletax.Fill(ds_saletax, "saletax_m")
        ' Clamps RowPosition to the last index when the refilled table is shorter. For example,
        ' with 5 rows and RowPosition 5, it becomes 4.
        If ds_saletax.Tables(0).Rows.Count <= RowPosition Then RowPosition = ds_saletax.Tables(0).Rows.Count - 1
    End Sub


    'For QR CODE
    ''' <summary>
    ''' Empty text only shows a message and writes no file. Version 2 at level L in byte mode holds
    ''' about 32 bytes. Encode fails on longer text, and the error is shown instead.
    ''' </summary>
    Private Sub Generate_QR_Code_1(ByVal Text2Convert As String)
        If Text2Convert.Length <= 0 Then
            MsgBox("You must Include the data to be Encoded.", MsgBoxStyle.OkOnly, "Data Error")
        Else

            ' Declared as Object, so these property sets are resolved at run time through late
            ' binding.
            Dim qrEncoder As Object = New QRCodeEncoder()
            qrEncoder.QRCodeForegroundColor = Color.Black
            qrEncoder.QRCodeBackgroundColor = Color.White
            ' Each QR module is drawn as a square 10 pixels wide.
            qrEncoder.QRCodeScale = 10
            qrEncoder.QRCodeVersion = 2
            qrEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            qrEncoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
            Try
                QRimg = qrEncoder.Encode(Text2Convert)
                QRbitmap = New Bitmap(QRimg)
                Dim bmp As Object = QRbitmap
                Dim Height, Width
                Width = QRbitmap.Width
                Height = QRbitmap.Height
                ' The file name comes from Txt_Id, and it is the name Upload_QRCode reads back.
                QRimg.Save(Application.StartupPath & "\" & Me.Txt_Id.Text & ".jpg")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If

    End Sub


    Private Sub Upload_QRCode(ByVal saletaxm_id As String)

        ' Reads the whole file into a byte array sized to the file's length.
        Dim fs = New IO.FileStream(Application.StartupPath & "\" & saletaxm_id & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
        Dim lngth As UInt32 = fs.Length
        Dim img(CInt(lngth) - 1) As Byte

        fs.Read(img, 0, lngth)
        fs.Close()
        Dim sql As String
        Dim Command1 As MySqlCommand
        ' Deleting any row with the same id first leaves one temp_items row per id after the
        ' insert.
        ExecuteQuery("delete from temp_items where id='" & MySqlHelper.EscapeString(saletaxm_id) & "'")
        ' The ?-prefixed parameters pass the id, Txt_Ref as Part_No, and the raw image bytes as
        ' pic.
        sql = "insert into temp_items (id,Part_No,pic) values (?Id,?PartNo,?File)"
        Command1 = New MySqlCommand(sql, conn)
        Command1.Parameters.AddWithValue("?Id", saletaxm_id)
        Command1.Parameters.AddWithValue("?PartNo", Txt_Ref.Text)
        Command1.Parameters.AddWithValue("?File", img)
        Command1.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Builds semicolon-separated text in which the date, vendor and amount are wrapped in braces,
    ''' e.g. "Invoice_Number=12;Invoice_Date={d};…". No version is set here, so the encoder's own
    ''' setting applies, with level M correction. The image is saved under the same name as in
    ''' Generate_QR_Code_1, so whichever routine runs last sets the file.
    ''' </summary>
    Private Sub GenerateQRCode(ByVal invoiceNumber As String, ByVal invoiceDate As String, ByVal vendorName As String, ByVal invoiceAmount As String)
        ' Create the QR code text content
        Dim qrCodeText As String = "Invoice_Number=" & invoiceNumber & ";" & "Invoice_Date={" & invoiceDate & "};Vendor_Name={" & vendorName & "};Invoice_Amount={" & invoiceAmount & "}"

        ' Create a QRCodeEncoder instance
        Dim encoder As New QRCodeEncoder()

        ' Set the desired properties for the QR code
        encoder.QRCodeScale = 4 ' Set the scale factor for the QR code
        encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M ' Set the error correction level

        ' Generate the QR code
        Dim qrCodeBitmap As Bitmap = encoder.Encode(qrCodeText)

        ' Save the QR code as an image
        qrCodeBitmap.Save(Application.StartupPath & "\" & Txt_Id.Text & ".jpg")

    End Sub

    ''' <summary>
    ''' Has no Handles clause and an empty body.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class

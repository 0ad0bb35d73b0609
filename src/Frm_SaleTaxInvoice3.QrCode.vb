Imports System.Data.OleDb
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util
Imports System.IO
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Encodes the text as a QR image and saves it as "&lt;Txt_Id&gt;.jpg" in the startup folder.
    ''' Upload_QRCode opens that same path by id, so its argument must equal Txt_Id.Text. Empty text
    ''' only shows a message and writes no file.
    ''' </summary>
    Private Sub Generate_QR_Code(ByVal Text2Convert As String)
        'check for Text
        If Not (Text2Convert.Length > 0) Then
            MsgBox("You must Include the data to be Encoded.", MsgBoxStyle.OkOnly, "Data Error")
        Else

            'create instance of the QR Encoder
            Dim QRCodeEncoder As Object = New ThoughtWorks.QRCode.Codec.QRCodeEncoder()

            With QRCodeEncoder
                'setup the Encoder Properties
                .QRCodeForegroundColor = Color.Black
                .QRCodeBackgroundColor = Color.White
                .QRCodeScale = 10          'set overall size of the qrcode
                ' Version 2 fixes the symbol at 25x25 modules, so the image is about 250 pixels at
                ' scale 10; with level L in byte mode it holds at most 32 bytes.
                .QRCodeVersion = 2
                .QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                .QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L
            End With

            ' If encoding or saving fails, no new file is written and an earlier file for this id
            ' stays.
            Try
                'create the image
                Dim oldImg As Object = QRimg
                Dim oldBitmap As Object = QRbitmap
                QRimg = QRCodeEncoder.Encode(Text2Convert)
                QRbitmap = New Bitmap(QRimg)
                If oldBitmap IsNot Nothing Then oldBitmap.Dispose()
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Dim img As Object = QRbitmap
                Dim w As Object = QRbitmap.Width
                Dim h As Object = QRbitmap.Height
                'Generated code is Save on local file
                QRimg.Save(Application.StartupPath & "\" & Txt_Id.Text & ".jpg")

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
    Private Sub Upload_QRCode(ByVal saletaxm_id As String)
        'To fetch the file
        Dim fs As System.IO.FileStream = New System.IO.FileStream(Application.StartupPath & "\" & saletaxm_id & ".jpg", System.IO.FileMode.Open, System.IO.FileAccess.Read)
        'File infomation is store in fs FileStream object
        'we will read the file in fs and store in byte array
        Dim arrImage As Byte()
        Dim intImageSize As UInt32
        intImageSize = fs.Length
        arrImage = New Byte(intImageSize - 1) {}
        fs.Read(arrImage, 0, intImageSize)
        fs.Close()
        'Byte array is fill with the image byte
        'File is close and byte array is ready to stored!!!!
        Dim deleteCmd As New MySql.Data.MySqlClient.MySqlCommand("delete from temp_items where id=?Id", Common.conn)
        deleteCmd.Parameters.AddWithValue("?Id", saletaxm_id)
        deleteCmd.ExecuteNonQuery()
        Dim insertSQL As String = "insert into temp_items (id,Part_No,pic) values (?Id,?PartNo,?File)"
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(insertSQL, Common.conn)
        cmd.Parameters.AddWithValue("?Id", saletaxm_id)
        cmd.Parameters.AddWithValue("?PartNo", Txt_Ref.Text)
        cmd.Parameters.AddWithValue("?File", arrImage)
        cmd.ExecuteNonQuery()
    End Sub
End Class

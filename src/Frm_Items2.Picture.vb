' Manages the picture, read-only display and a few editing handlers of the item form. GetPicture
' reads the stored picture bytes for the current item into PictureBox1.
' Cmd_SelectGraphicFile_Click loads an image from disk into the box. SavePicture writes whatever
' image the box holds back to the same items row. Revert locks the record and reloads it by
' re-running the tree's selection handler.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Imports System.IO
Imports CrystalDecisions.Shared
Imports System.Math
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Covers ThisPanel with a new panel of magenta labels copied from its controls; sender is
    ''' late-bound and must accept Controls.Add(control, column, row), as a TableLayoutPanel does.
    ''' </summary>
    Private Sub makePanelReadOnly(ThisPanel As Panel, sender As Object, r As Integer, c As Integer)
        Dim RoPanel As New Panel
        Dim RoLabel As Label

        RoPanel.Size = ThisPanel.Size
        RoPanel.Location = ThisPanel.Location
        sender.Controls.Add(RoPanel, c, r)
        RoPanel.Visible = ThisPanel.Visible
        RoPanel.Left = ThisPanel.Left
        RoPanel.Name = "ROPanel"
        Dim i As Integer = 0
        ' Only visible children get a label, each with the same size, location and text, so hidden
        ' controls leave empty space.
        For Each x In ThisPanel.Controls
            If x.visible = True Then
                RoLabel = New Label
                RoLabel.AutoSize = False
                RoLabel.Size = x.size
                RoLabel.Location = x.Location
                RoLabel.TextAlign = ContentAlignment.MiddleCenter
                Dim zfont As New Font("Segoe UI", 10, FontStyle.Regular)
                RoLabel.Font = zfont
                RoLabel.BackColor = Color.DarkMagenta
                RoLabel.Font = zfont
                RoLabel.ForeColor = Color.White
                RoLabel.Text = x.Text
                RoPanel.Controls.Add(RoLabel)
            End If
        Next
        ' The overlay sits above the original panel, which is covered but still present.
        RoPanel.BringToFront()
    End Sub


    Private Sub Cmb_Location_DropDown(sender As Object, e As System.EventArgs)
        ' Both selections are concatenated into the where clause, so the fill is skipped unless
        ' both are numeric.
        If Not (IsNumeric(Cmb_Companies.SelectedValue)) Or Not (IsNumeric(Cmb_FiscalYear.SelectedValue)) Then Exit Sub
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where  company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & LocationVoucherType_Id & " and ispostable=1", "")
    End Sub

    Private Sub GetPicture()


        ' When the row has no picture, ifnull makes the scalar an empty string rather than DBNull.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("Select ifnull(picture,'') from items where item_id=" & MyConvertToDecimal(txt_ItemId.Text), conn)

        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.Image = ByteToImage(cmd.ExecuteScalar)


    End Sub
    Private Sub SavePicture()
        ' Convert Picture box image to byte array

        Dim jpegImage As String

        Dim fsLen As UInt32
        ' When Picture_Enabled is 0, nothing is written and the stored picture is kept.
        If Picture_Enabled = 0 Then
            Exit Sub
        End If

        ' GetTempFileName creates an empty .tmp file; the image goes to a sibling path with a .jpg
        ' extension, and both files are deleted afterwards.
        Dim tmpFile As String = Path.GetTempFileName
        jpegImage = Replace(tmpFile, ".tmp", ".jpg")

        ' Check for and remove existing images
        If File.Exists(jpegImage) Then
            File.Delete(jpegImage)
        End If

        ' Write the existing picture to a temporary file
        If PictureBox1.Image Is Nothing Then File.Delete(tmpFile) : Exit Sub
        PictureBox1.Image.Save(jpegImage, System.Drawing.Imaging.ImageFormat.Png)

        Dim fs As New FileStream(jpegImage, FileMode.Open, FileAccess.Read)

        fsLen = fs.Length

        ' An upper bound of fsLen - 1 gives exactly fsLen bytes; a 2048-byte file fills indices 0
        ' through 2047.
        Dim photo As Byte() = New Byte(fsLen - 1) {}

        ' Read the picture into the photo variable
        fs.Read(photo, 0, fsLen)

        ' Close the stream
        fs.Close()
        File.Delete(jpegImage)
        File.Delete(tmpFile)

        ' Insert the photo variable into the database
        ' using a ?File parameter
        Dim SQLstr As String
        ' The picture bytes are bound through the ?File parameter, while the item id is
        ' concatenated into the text.
        SQLstr = "update items set picture = ?File where item_id=" & MyConvertToDecimal(txt_ItemId.Text)
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(SQLstr, conn)
        cmd.Parameters.AddWithValue("?File", photo)

        ' Execute the command
        cmd.ExecuteNonQuery()


    End Sub

    Private Sub Cmd_SelectGraphicFile_Click(sender As Object, e As EventArgs)
        OpenFileDialog1.ShowDialog()
        Txt_GraphicFileName.Text = OpenFileDialog1.FileName
        ' When the path does not exist, for example an empty file name, the picture is cleared.
        If IO.File.Exists(Txt_GraphicFileName.Text) Then
            Dim oldImg As Image = PictureBox1.Image
            ' Copying src into a new Bitmap lets the Using release the file, and the old image is
            ' disposed only after it has been replaced.
            Using src As New Bitmap(Txt_GraphicFileName.Text)
                Dim ImgToOpen As New Bitmap(src)
                PictureBox1.Image = ImgToOpen
            End Using
            If oldImg IsNot Nothing Then oldImg.Dispose()
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub Rtb_Description_KeyDown(sender As Object, e As KeyEventArgs)

        ' KeyCode 13 is Enter; while Tb_Add is visible, both Enter and typed characters are
        ' suppressed.
        If e.KeyCode = 13 And Tb_Add.Visible = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub Rtb_Description_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Tb_Add.Visible = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub Cmd_ClearGraphicFile_Click(sender As Object, e As EventArgs)
        Txt_GraphicFileName.Text = ""
        PictureBox1.Image = Nothing
    End Sub

    Private Sub Cmb_Units_DropDown(sender As Object, e As System.EventArgs)
        FillComboBox(Cmb_Units, "Units", "units.unit_id", "units.unit_name", "where readonly=1", "")
    End Sub

    Private Sub Tb_Revert_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Revert.Click
        revert_Items()

    End Sub

    Private Sub revert_Items()

        Log(tag, "REVERT", "")
        dispose_Frm_Child(Tab_OpeningBalance)
        Panel_OB.Visible = True
        SetRecordStatus("lock")

        If Tvw_COA.SelectedNode IsNot Nothing Then
            ' Passing Nothing as the event args reloads the record of the node that is already
            ' selected.
            Tvw_COA_AfterSelect(Me, Nothing)

            Tvw_COA.Focus()
        End If
    End Sub


    Private Sub Tb_Save_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Save.Click

        save_Items()

    End Sub

End Class

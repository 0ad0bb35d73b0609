' Edits one serial-number row of an invoice line. Captions and visibility flags come from the form
' two levels up (SourceForm.SourceForm), and rows are read from and written to the parent's
' Grd_Serial. The form's Text, "Add Detail" or "Edit Detail", picks the mode: Load fills the
' inputs blank or from the grid's current row, and SavetoMasterGrid appends a row or overwrites
' that current row. SourceForm must be set before the form loads, because Load uses it at once.
' Grid columns are found by the caption strings, so columns with exactly those names must exist.
Imports MySql.Data.MySqlClient
Public Class Frm_SaleTaxInvoiceAddEdit3_SerialCompact
    'User Defined Variables




    Public SourceForm As Frm_SaleTaxInvoiceAddEdit3

    Private Sub Frm_SaleTaxInvoiceAddEdit3_SerialCompact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With SourceForm.SourceForm

            ' A field shows only when its caption is non-empty and the serialized, per-field
            ' visible and compact flags all equal 1. Each input then copies its label's
            ' visibility, so a hidden field is neither labelled nor editable.
            Me.Lbl_Serial.Visible = CBool(IIf(Len(.SerialNumber_Caption) > 0 And .Serialized_Inventory = 1 And .Serial_visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Serial.Text = .SerialNumber_Caption
            Me.Txt_Serial.Visible = Me.Lbl_Serial.Visible


            Me.Lbl_Attrib1.Visible = CBool(IIf(Len(.Attrib1_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib1_Visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Attrib1.Text = .Attrib1_Caption
            Me.Dt_Expiry.Visible = Me.Lbl_Attrib1.Visible


            Me.Lbl_Attrib2.Visible = CBool(IIf(Len(.Attrib2_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib2_Visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Attrib2.Text = .Attrib2_Caption
            Me.Cmb_Attrib2.Visible = Me.Lbl_Attrib2.Visible

            Me.Lbl_Attrib3.Visible = CBool(IIf(Len(.Attrib3_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib3_Visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Attrib3.Text = .Attrib3_Caption
            Me.Cmb_Attrib3.Visible = Me.Lbl_Attrib3.Visible

            Me.Lbl_Attrib4.Visible = CBool(IIf(Len(.Attrib4_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib4_Visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Attrib4.Text = .Attrib4_Caption
            Me.Cmb_Attrib4.Visible = Me.Lbl_Attrib4.Visible

            Me.Lbl_Attrib5.Visible = CBool(IIf(Len(.Attrib5_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib5_Visible = 1 And .Serialized_Inventory_Compact = 1, True, False))
            Me.Lbl_Attrib5.Text = .Attrib5_Caption
            Me.Cmb_Attrib5.Visible = Me.Lbl_Attrib5.Visible
        End With


        ' Any caption other than these two leaves the inputs at their designer defaults.
        Select Case Me.Text
            Case "Add Detail"

                Me.Txt_Serial.Text = ""
                Me.Dt_Expiry.Value = Today
                Me.Cmb_Attrib2.Text = ""
                Me.Cmb_Attrib3.Text = ""
                Me.Cmb_Attrib4.Text = ""
                Me.Cmb_Attrib5.Text = ""
            Case "Edit Detail"
                With Me.SourceForm.Grd_Serial
                    ' Reads the row holding the grid's current cell, so the caller must select
                    ' that row before opening in edit mode. The date cell's "MMM dd, yyyy" text is
                    ' converted implicitly back into a date for Dt_Expiry.
                    Me.Txt_Serial.Text = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.SerialNumber_Caption).Value
                    Me.Dt_Expiry.Value = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib1_Caption).Value
                    Me.Cmb_Attrib2.Text = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib2_Caption).Value
                    Me.Cmb_Attrib3.Text = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib3_Caption).Value
                    Me.Cmb_Attrib4.Text = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib4_Caption).Value
                    Me.Cmb_Attrib5.Text = .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib5_Caption).Value

                End With

        End Select

        ' Makes Escape trigger the Cancel button's click handler.
        Me.CancelButton = Me.Cancel
    End Sub

    Private Sub Frm_SaleTaxInvoiceAddEdit3_SerialCompact_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Puts the caret in the first visible input. If neither is visible, focus stays where
        ' Windows Forms placed it.
        If Me.Txt_Serial.Visible Then
            Me.Txt_Serial.Focus()
        ElseIf Me.Dt_Expiry.Visible Then
            Me.Dt_Expiry.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Clears the serial and attribute 2 to 5 inputs between entries. Dt_Expiry is not reset, so
    ''' the previous expiry date carries into the next entry.
    ''' </summary>
    Private Sub blank_all()
        Me.Txt_Serial.Text = ""
        Me.Cmb_Attrib2.Text = ""
        Me.Cmb_Attrib3.Text = ""
        Me.Cmb_Attrib4.Text = ""
        Me.Cmb_Attrib5.Text = ""
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' A successful save clears the inputs and closes the form. After the If, DialogResult is
        ' set to OK, so the caller sees OK on every path through this handler.
        If SavetoMasterGrid() Then
            blank_all()
            Me.Close()

        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub Cmd_SaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If SavetoMasterGrid() Then
            blank_all()
            ' Switching the caption to add mode makes the next save append a new row, even if the
            ' dialog was opened to edit one.
            Me.Text = "Add Detail"

            If Me.Txt_Serial.Visible Then
                Me.Txt_Serial.Focus()
                Me.Txt_Serial.SelectAll()
            ElseIf Me.Dt_Expiry.Visible Then
                Me.Dt_Expiry.Focus()
            End If

        End If

    End Sub



    ''' <summary>
    ''' Writes the inputs into the parent grid and returns True. A caption matching neither case
    ''' falls through, adds nothing and returns the Boolean default False.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        With Me.SourceForm
            Select Case Me.Text
                Case "Add Detail"
                    With .Grd_Serial
                        ' The new row is the last one, so Rows.Count - 1 addresses it in each of
                        ' the following lines.
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells("Item #").Value = Me.SourceForm.SlcMultiCombo_Item.MyId
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.SerialNumber_Caption).Value = Me.Txt_Serial.Text
                        ' The date is stored as text. For example, the fifth of March becomes "Mar
                        ' 05, " followed by the four-digit year.
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.Attrib1_Caption).Value = DateTime.Parse(Me.Dt_Expiry.Value).ToString("MMM dd, yyyy")
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.Attrib2_Caption).Value = Me.Cmb_Attrib2.Text
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.Attrib3_Caption).Value = Me.Cmb_Attrib3.Text
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.Attrib4_Caption).Value = Me.Cmb_Attrib4.Text
                        .Rows(.Rows.Count - 1).Cells(Me.SourceForm.SourceForm.Attrib5_Caption).Value = Me.Cmb_Attrib5.Text
                        ' Tags the row Inserted, where the edit path below uses Edited.
                        .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    End With

                    Return True
                Case "Edit Detail"
                    With .Grd_Serial
                        ' Overwrites the row of the grid's current cell, which is the same row
                        ' Load read from. Item # keeps its existing value.
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.SerialNumber_Caption).Value = Me.Txt_Serial.Text
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib1_Caption).Value = DateTime.Parse(Me.Dt_Expiry.Value).ToString("MMM dd, yyyy")
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib2_Caption).Value = Me.Cmb_Attrib2.Text
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib3_Caption).Value = Me.Cmb_Attrib3.Text
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib4_Caption).Value = Me.Cmb_Attrib4.Text
                        .Rows(.CurrentCellAddress.Y).Cells(Me.SourceForm.SourceForm.Attrib5_Caption).Value = Me.Cmb_Attrib5.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                    End With
                    Return True
            End Select

        End With

    End Function

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Txt_Serial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Serial.GotFocus
        Me.Txt_Serial.SelectAll()
    End Sub

    Private Sub Txt_Serial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Serial.KeyPress
        ' Enter runs the Save & New path, passing Nothing as the event arguments, which that
        ' handler does not read. Setting Handled stops the keystroke from reaching the text box.
        If Asc(e.KeyChar) = 13 Then 'if enter key press
            Dim im As Object = Nothing
            Me.Cmd_SaveNew_Click(sender, im)
            e.Handled = True
        End If
    End Sub
End Class

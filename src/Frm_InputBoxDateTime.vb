''' <summary>
''' Date-time prompt whose Save and Cancel buttons set DialogResult, then hide the form instead of
''' disposing it, so its values stay readable.
''' </summary>
Public Class Frm_InputBoxDateTime
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub
End Class

' Lets the signed-in user set a new password: OK checks the two entries, stores the encrypted
' password in the users row for the current user id, then closes the form.
Imports MySql.Data.MySqlClient
Public Class Frm_ChangePassword

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_OK.Click
        Dim Cmd As MySqlCommand
        ' Entries made only of spaces count as empty, but the match check below compares the
        ' untrimmed text, so "ab " and "ab" are rejected as different.
        If Trim(Txt_Password.Text) = "" Or Trim(Txt_ConfirmPassword.Text) = "" Then
            MsgBox("No password entered")
        Else
            If Txt_Password.Text = Txt_ConfirmPassword.Text Then
                Cmd = New MySqlCommand("update users set password=@password where user_id=@user_id", conn)
                Cmd.Parameters.AddWithValue("@password", AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY"))
                Cmd.Parameters.AddWithValue("@user_id", CStr(CurrentUser_Id))
                Cmd.ExecuteNonQuery()
                MsgBox("Password changed successfully", MsgBoxStyle.Information)
                ' Disposing closes the form only after the update has run.
                Me.Dispose()
            Else
                MsgBox("Password not match", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = Cmd_Cancel
        Me.AcceptButton = Cmd_OK
        ' Shows the user name typed into the Txt_Id box of the Connect_to_Application form.
        Lbl_UserName.Text = Connect_to_Application.Txt_Id.Text
    End Sub

    Private Sub Frm_ChangePassword_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
    End Sub
End Class

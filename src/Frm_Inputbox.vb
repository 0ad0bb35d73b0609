''' <summary>
''' Text prompt that stores the typed text in Result, or an empty string on cancel, then closes the
''' form; pressing Enter confirms.
''' </summary>
Public Class Frm_Inputbox
    Public Result As String

    Private Sub OK_Button_Click()
        Result = Me.TextBox1.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click()
        Result = ""
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            OK_Button_Click()
        End If
    End Sub

    Private Sub Frm_Inputbox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Focus()
        ' Selecting all on load lets typing replace any preset text immediately.
        TextBox1.SelectAll()
    End Sub
End Class

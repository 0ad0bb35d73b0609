''' <summary>
''' Loads every row of the users table into a three-column grid, showing each user's decrypted
''' validity date, then sorts the grid by that column.
''' </summary>
Public Class Frm_UserValidities
    Private Sub Frm_UserValidities_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateTextBoxCol(Grd_Rights, "User Id", True, 0)
        CreateTextBoxCol(Grd_Rights, "User Name", True, 0)
        CreateTextBoxCol(Grd_Rights, "Validity", True, 0)
        Dim SQLQuery As String
        SQLQuery = "select * from users "
        Dim MyDs As DataSet = MyDataSet(SQLQuery, "users")
        Dim validity As String
        For a As Integer = 0 To MyDs.Tables(0).Rows.Count - 1
            Dim row As DataRow = MyDs.Tables(0).Rows(a)
            validity = ""
            ' Valid_Upto is decrypted with the row's user_name as key; a blank stored value leaves
            ' validity empty, and a decrypted result equal to the fixed marker string shows
            ' today's date.
            If MyDs.Tables(0).Rows(a)!Valid_Upto <> "" Then validity = MySqlDateTime(IIf(AES_Decrypt(MyDs.Tables(0).Rows(a)!Valid_Upto, MyDs.Tables(0).Rows(a)!user_name) = "abcdefgh", Today, AES_Decrypt(MyDs.Tables(0).Rows(a)!Valid_Upto, MyDs.Tables(0).Rows(a)!user_name)))
            Grd_Rights.Rows.Add(row!user_id, row!user_name, validity)
        Next

        ' Sorting happens once, after all rows are added.
        Grd_Rights.Sort(Grd_Rights.Columns("Validity"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

End Class

Imports MySql.Data.MySqlClient

' Temporary piece: Frm_SaleTaxInvoice4.52 calls frm_DataMigrationCore3.get_from_Coa, whose form
' (frm_DataMigrationCore3*.vb, the data tools area) is not in the build yet. This file holds that
' one function as frm_DataMigrationCore3.6.vb writes it; delete this file when that form comes in.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    Public Function get_from_Coa(ByVal CustomerAutoCreateAccHead_CoaId As Long, ByVal Coa_Name As String) As Long
        Dim cmd As New MySqlCommand("select coa_id from coa where coa_name=@name and companies_id=@co and fiscalyear_id=@fy", Common.conn)
        cmd.Parameters.AddWithValue("@name", Coa_Name)
        cmd.Parameters.AddWithValue("@co", Common.Company_Id)
        cmd.Parameters.AddWithValue("@fy", Common.FiscalYear_id)
        Dim Coa_id As Object = cmd.ExecuteScalar()
        If Coa_id Is Nothing OrElse IsDBNull(Coa_id) Then Return 0
        Return CLng(Coa_id)
    End Function
End Class

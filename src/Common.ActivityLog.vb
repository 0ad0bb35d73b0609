' Appends one row to the log table over conn_Log, stamping CurrentUser_Id and the server's now();
' text arguments are escaped and Nothing becomes an empty string.
Imports DORNEMEX.Common
Imports MySql.Data.MySqlClient

Partial Module Common
    Public Sub Log(ByVal Vouchertype_Id As Integer, ByVal AccessType As String, Optional ByVal Detail As String = "")
        ExecuteQueryWithConn("insert into log (Vouchertype_Id,User_Id,AccessType,Log_DateTime,Detail) values (" & Vouchertype_Id & "," & CurrentUser_Id & ",'" & MySqlHelper.EscapeString(If(AccessType, "")) & "',now(),'" & MySqlHelper.EscapeString(If(Detail, "")) & "')", conn_Log)
    End Sub
End Module

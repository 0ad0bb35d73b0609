Partial Module Common
    ' The ODBC option flags of the DSN that the report viewer makes: the same as Frm_Connect's.
    Public Const SendMessageToParent_Server As Integer = 3

    ' AES-256 (ECB, PKCS7) over the UTF-8 text; the key is the SHA-256 of the pass phrase and the
    ' result is Base64. It is deterministic, because login compares the stored password in SQL.
    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        Using AES As New System.Security.Cryptography.RijndaelManaged, Hash As New System.Security.Cryptography.SHA256Managed
            AES.Key = Hash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(pass))
            AES.Mode = System.Security.Cryptography.CipherMode.ECB
            Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
            Return Convert.ToBase64String(AES.CreateEncryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        End Using
    End Function

    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Using AES As New System.Security.Cryptography.RijndaelManaged, Hash As New System.Security.Cryptography.SHA256Managed
            AES.Key = Hash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(pass))
            AES.Mode = System.Security.Cryptography.CipherMode.ECB
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            Return System.Text.Encoding.UTF8.GetString(AES.CreateDecryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        End Using
    End Function
End Module

Partial Module Common
    ''' <summary>
    ''' The tax authority's fiscal service: host (and port) of its API, and this user's point of
    ''' sale id and code there (users.FBR_POS_ID / FBR_POS_Code, read at login).
    ''' </summary>
    Public FBR_API_URL As String = ""
    Public FBR_POS_ID As Integer
    Public FBR_POS_CODE As String = ""
End Module

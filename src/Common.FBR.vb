Partial Module Common
    ''' <summary>
    ''' This user's point of sale id and code at the tax authority's fiscal service
    ''' (users.FBR_POS_ID / FBR_POS_Code, read at login); the service's address is the setting
    ''' FBR_API_URL.
    ''' </summary>
    Public FBR_POS_ID As Integer
    Public FBR_POS_CODE As String = ""
End Module

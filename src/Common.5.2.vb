Partial Module Common

End Module

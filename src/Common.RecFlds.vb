Partial Module Common
    ''' <summary>
    ''' The four slots of one field in a field array built for an INSERT (frm_DataMigrationCore3):
    ''' l_Array(slot, field) holds the column name, the opening quote, the value and the closing
    ''' quote ("" for numbers, "'" for text).
    ''' </summary>
    Public Enum RecFlds
        fld_Name = 0
        fld_OpQuote = 1
        fld_Values = 2
        fld_ClQuote = 3
    End Enum
End Module

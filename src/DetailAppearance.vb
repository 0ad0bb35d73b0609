''' <summary>
''' How a screen shows its line editor (vouchertype_trans.DetailScreenAppearance): 1 embedded in the
''' screen's detail panel, 2 as a dialog over it.
''' </summary>
Public Enum DetailAppearance
    MultiRow_MatrixAppearance = 1
    SingleRow_NonMatrixAppearance = 2
End Enum

' Small UI helpers with no shared state: a unit lookup on the cached ds_Units table, a dark colour
' scheme for a control and its children, and a parser that rebuilds a Font from its ToString text.
Imports MySql.Data.MySqlClient
Imports DORNEMEX.Common

Partial Module Common

    ''' <summary>
    ''' The RowFilter stays set on the shared DefaultView after the call; an unknown unit_id returns
    ''' 0, not Nothing.
    ''' </summary>
    Public Function UnitEqualTo(ByVal unit_id As Integer) As Object
        ds_Units.Tables(0).DefaultView.RowFilter = "unit_id=" & unit_id
        If ds_Units.Tables(0).DefaultView.Count = 0 Then
            Return 0
        Else
            Return ds_Units.Tables(0).DefaultView(0)("equalto")
        End If
    End Function

    ''' <summary>
    ''' Only Obj and its direct children are recoloured, each child copying its parent's new
    ''' colours; controls nested deeper keep theirs.
    ''' </summary>
    Public Sub DarkMode(ByVal Obj As Control)
        Obj.BackColor = Color.DimGray
        Obj.ForeColor = Color.White
        For Each Ctrl As Control In Obj.Controls
            Ctrl.ForeColor = Ctrl.Parent.ForeColor
            Ctrl.BackColor = Ctrl.Parent.BackColor
        Next
    End Sub

    Public Function GetFontByString(ByVal sFont As String) As Font
        Dim CharSet As Byte
        Dim VerticalFont As Boolean
        ' Expects Font.ToString text such as "[Font: Name=Segoe UI, Size=9, Units=3, GdiCharSet=0,
        ' GdiVerticalFont=False]": the first and last characters are cut, the commas and "Font:"
        ' are removed, and the rest is split on spaces.
        sFont = sFont.Substring(1, sFont.Length - 2)
        sFont = Replace(sFont, ",", Nothing)
        sFont = Replace(sFont, "Font:", Nothing)
        Dim FontName As String
        Dim FontSize As Single
        Dim fStyle As FontStyle
        Dim Units As GraphicsUnit
        Dim Entries() As String = Split(sFont, " ")
        FontName = ""
        FontSize = 0
        fStyle = FontStyle.Regular
        Units = GraphicsUnit.Point
        Dim KeyValue() As String
        For Each Entry As String In Entries
            Entry = Trim(Entry)
            KeyValue = Split(Entry, "=")
            If KeyValue.GetUpperBound(0) > 0 Then
                If KeyValue(0) = "Name" Then
                    FontName = KeyValue(1)
                ElseIf KeyValue(0) = "Size" Then
                    FontSize = CSng(KeyValue(1))
                ElseIf KeyValue(0) = "Units" Then
                    Units = CType(CInt(KeyValue(1)), GraphicsUnit)
                ElseIf KeyValue(0) = "GdiCharSet" Then
                    CharSet = CByte(KeyValue(1))
                ElseIf KeyValue(0) = "GdiVerticalFont" Then
                    VerticalFont = CBool(KeyValue(1))
                End If
            Else
                ' Words without "=" are the rest of a multi-word name, so "Name=Segoe" followed by
                ' "UI" gives "Segoe UI"; the style stays Regular, and a missing Size leaves 0,
                ' which the Font constructor rejects.
                FontName = FontName & " " & KeyValue(0)
            End If
        Next
        Return New Font(FontName, FontSize, fStyle, Units, CharSet, VerticalFont)
    End Function

End Module

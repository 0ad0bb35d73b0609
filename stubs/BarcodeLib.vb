' Stands in for the outside barcode library BarcodeLib (namespace BarcodeLib), which no package
' registry serves: the members the program calls, drawing real Code 128 images through ZXing.Net.
Imports ZXing

Namespace BarcodeLib

    Public Enum TYPE
        CODE128
    End Enum

    Public Enum AlignmentPositions
        CENTER
        LEFT
        RIGHT
    End Enum

    Public Enum LabelPositions
        TOPLEFT
        TOPCENTER
        TOPRIGHT
        BOTTOMLEFT
        BOTTOMCENTER
        BOTTOMRIGHT
    End Enum

    Public Enum SaveTypes
        JPG
        BMP
        PNG
        GIF
        TIFF
    End Enum

    Public Class Barcode
        Public Property Alignment As AlignmentPositions
        Public Property BarWidth As Integer?
        Public Property AspectRatio As Double?
        Public Property IncludeLabel As Boolean
        Public Property RotateFlipType As RotateFlipType
        Public Property LabelPosition As LabelPositions
        Private Image As Image

        ''' <summary>
        ''' LabelPosition, Alignment, BarWidth and AspectRatio are never read in this stub, unlike
        ''' BarcodeLib, which uses them when it draws the barcode.
        ''' </summary>
        Public Function Encode(ByVal Type As TYPE, ByVal Data As String, ByVal ForeColor As Color, ByVal BackColor As Color, ByVal Width As Integer, ByVal Height As Integer) As Image
            Dim Writer As New BarcodeWriter With {
                .Format = BarcodeFormat.CODE_128,
                .Options = New Global.ZXing.Common.EncodingOptions With {.Width = Width, .Height = Height, .PureBarcode = Not IncludeLabel, .Margin = 0}}
            Writer.Renderer = New Global.ZXing.Rendering.BitmapRenderer With {.Foreground = ForeColor, .Background = BackColor}
            Dim Result As Bitmap = Writer.Write(Data)
            Result.RotateFlip(RotateFlipType)
            Image = Result
            Return Result
        End Function

        Public Sub SaveImage(ByVal FileName As String, ByVal SaveType As SaveTypes)
            Dim Formats As Imaging.ImageFormat() = {Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png, Imaging.ImageFormat.Gif, Imaging.ImageFormat.Tiff}
            Image.Save(FileName.Replace("\\", "\").Replace("\", IO.Path.DirectorySeparatorChar), Formats(SaveType))
        End Sub
    End Class

End Namespace

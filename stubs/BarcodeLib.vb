' Stands in for the outside barcode library BarcodeLib (class BarcodeLib.Barcode), with the members
' the program calls; the bars are drawn by ZXing.Net.
Imports ZXing
Imports ZXing.Common

Namespace BarcodeLib

    Public Enum TYPE
        CODE128 = 0
    End Enum

    Public Enum AlignmentPositions
        CENTER = 0
        LEFT = 1
        RIGHT = 2
    End Enum

    Public Enum LabelPositions
        TOPLEFT = 0
        TOPCENTER = 1
        TOPRIGHT = 2
        BOTTOMLEFT = 3
        BOTTOMCENTER = 4
        BOTTOMRIGHT = 5
    End Enum

    Public Enum SaveTypes
        JPG = 0
        BMP = 1
        PNG = 2
        GIF = 3
        TIFF = 4
    End Enum

    Public Class Barcode
        Public Property Alignment As AlignmentPositions
        Public Property BarWidth As Integer?
        Public Property AspectRatio As Double?
        Public Property IncludeLabel As Boolean
        Public Property RotateFlipType As RotateFlipType = RotateFlipType.RotateNoneFlipNone
        Public Property LabelPosition As LabelPositions
        Public Property EncodedImage As Image

        ''' <summary>
        ''' Draws Data as a Code 128 barcode of the given size and colours (with the text under
        ''' the bars when IncludeLabel is set) and keeps it for SaveImage.
        ''' </summary>
        Public Function Encode(ByVal iType As TYPE, ByVal Data As String, ByVal ForeColor As Color, ByVal BackColor As Color, ByVal Width As Integer, ByVal Height As Integer) As Image
            Dim writer As New BarcodeWriter()
            writer.Format = BarcodeFormat.CODE_128
            writer.Options = New EncodingOptions With {.Width = Width, .Height = Height, .Margin = 0, .PureBarcode = Not IncludeLabel}
            writer.Renderer = New ZXing.Rendering.BitmapRenderer With {.Foreground = ForeColor, .Background = BackColor}
            Dim bmp As Bitmap = writer.Write(Data)
            bmp.RotateFlip(RotateFlipType)
            EncodedImage = bmp
            Return bmp
        End Function

        Public Sub SaveImage(ByVal Filename As String, ByVal FileType As SaveTypes)
            Dim fmt As Imaging.ImageFormat = Imaging.ImageFormat.Jpeg
            Select Case FileType
                Case SaveTypes.BMP : fmt = Imaging.ImageFormat.Bmp
                Case SaveTypes.PNG : fmt = Imaging.ImageFormat.Png
                Case SaveTypes.GIF : fmt = Imaging.ImageFormat.Gif
                Case SaveTypes.TIFF : fmt = Imaging.ImageFormat.Tiff
            End Select
            EncodedImage.Save(Filename, fmt)
        End Sub
    End Class

End Namespace

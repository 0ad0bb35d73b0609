' Stands in for the outside QR code library ThoughtWorks.QRCode (class
' ThoughtWorks.QRCode.Codec.QRCodeEncoder), with the members the program calls; the code is drawn
' by ZXing.Net.
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC = 0
            NUMERIC = 1
            [BYTE] = 2
        End Enum

        Public Enum ERROR_CORRECTION
            L = 0
            M = 1
            Q = 2
            H = 3
        End Enum

        Public Property QRCodeForegroundColor As Color = Color.Black
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M

        ''' <summary>
        ''' Draws Content as a QR code, each module QRCodeScale pixels wide.
        ''' </summary>
        Public Function Encode(ByVal Content As String) As Bitmap
            Dim level As ErrorCorrectionLevel = ErrorCorrectionLevel.M
            Select Case QRCodeErrorCorrect
                Case ERROR_CORRECTION.L : level = ErrorCorrectionLevel.L
                Case ERROR_CORRECTION.Q : level = ErrorCorrectionLevel.Q
                Case ERROR_CORRECTION.H : level = ErrorCorrectionLevel.H
            End Select
            Dim matrix = Encoder.encode(Content, level)
            Dim size As Integer = matrix.Matrix.Width
            Dim scale As Integer = Math.Max(1, QRCodeScale)
            Dim bmp As New Bitmap(size * scale, size * scale)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(QRCodeBackgroundColor)
                Using br As New SolidBrush(QRCodeForegroundColor)
                    For y As Integer = 0 To size - 1
                        For x As Integer = 0 To size - 1
                            If matrix.Matrix(x, y) = 1 Then g.FillRectangle(br, x * scale, y * scale, scale, scale)
                        Next
                    Next
                End Using
            End Using
            Return bmp
        End Function
    End Class

End Namespace

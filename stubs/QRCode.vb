' Stands in for the outside QR code library ThoughtWorks.QRCode (namespace
' ThoughtWorks.QRCode.Codec), which no package registry serves: the encoder members the program
' calls, drawing real QR codes through ZXing.Net.
Imports ZXing
Imports ZXing.QrCode.Internal

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        Public Property QRCodeForegroundColor As Color = Color.Black
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeVersion As Integer = 0
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M

        ' One square of QRCodeScale pixels a module; version 0 lets the encoder choose the size.
        Public Function Encode(ByVal Content As String) As Bitmap
            Dim Levels As ErrorCorrectionLevel() = {ErrorCorrectionLevel.L, ErrorCorrectionLevel.M, ErrorCorrectionLevel.Q, ErrorCorrectionLevel.H}
            Dim Hints As New Dictionary(Of EncodeHintType, Object) From {
                {EncodeHintType.ERROR_CORRECTION, Levels(QRCodeErrorCorrect)}, {EncodeHintType.MARGIN, 0}, {EncodeHintType.CHARACTER_SET, "UTF-8"}}
            If QRCodeVersion > 0 Then Hints(EncodeHintType.QR_VERSION) = QRCodeVersion
            Dim Matrix As Global.ZXing.Common.BitMatrix = New Global.ZXing.QrCode.QRCodeWriter().encode(Content, BarcodeFormat.QR_CODE, 0, 0, Hints)
            Dim Result As New Bitmap(Matrix.Width * QRCodeScale, Matrix.Height * QRCodeScale)
            Using G As Graphics = Graphics.FromImage(Result), Fore As New SolidBrush(QRCodeForegroundColor)
                G.Clear(QRCodeBackgroundColor)
                For Y As Integer = 0 To Matrix.Height - 1
                    For X As Integer = 0 To Matrix.Width - 1
                        If Matrix(X, Y) Then G.FillRectangle(Fore, X * QRCodeScale, Y * QRCodeScale, QRCodeScale, QRCodeScale)
                    Next
                Next
            End Using
            Return Result
        End Function
    End Class

End Namespace

Namespace ThoughtWorks.QRCode.Codec.Data
    ' The program imports this namespace; it uses none of its members.
    Friend Class QRCodeData
    End Class
End Namespace

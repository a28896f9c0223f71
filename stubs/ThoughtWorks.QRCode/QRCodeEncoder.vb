' Stand-in for ThoughtWorks.QRCode, which NuGet does not serve: only the QRCodeEncoder members
' that PrintAbo and PrintBandje use. The encoding itself is handed on to the QRCoder package.
Imports System.Drawing
Imports QRCoder

Namespace Codec
    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE
        Public Property QRCodeScale As Integer
        Public Property QRCodeVersion As Integer
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION

        ' Returns the QR code as an image, QRCodeScale pixels a module. Text that does not fit
        ' QRCodeVersion at QRCodeErrorCorrect throws.
        Public Function Encode(content As String) As Bitmap
            Dim level = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            Using generator As New QRCodeGenerator()
                Dim data As QRCodeData = generator.CreateQrCode(content, level, QRCodeEncodeMode = ENCODE_MODE.[BYTE], False, QRCodeGenerator.EciMode.Default, QRCodeVersion)
                Using code As New Global.QRCoder.QRCode(data)
                    Return code.GetGraphic(QRCodeScale)
                End Using
            End Using
        End Function
    End Class
End Namespace

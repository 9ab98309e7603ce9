' Stand-in for the ThoughtWorks.QRCode library (not served here): the QRCodeEncoder members the
' forms set and call. Encode builds a real QR code with the served package QRCoder and draws it.
Imports System.Drawing
Imports System.Text
Imports QRCoder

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

        ''' <summary>
        ''' QRCodeEncodeMode is never read in this stub, so every text is encoded in QRCoder's own
        ''' choice of mode; the real ThoughtWorks encoder uses this property to pick the data mode.
        ''' </summary>
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeForegroundColor As Color = Color.Black

        Public Function Encode(ByVal content As String, ByVal encoding As Encoding) As Bitmap
            Dim nivel As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            ' The only thing taken from the encoding here is whether it is UTF-8. The real library
            ' instead converts the content to bytes with whatever encoding it is given.
            Dim utf8 As Boolean = encoding IsNot Nothing AndAlso encoding.WebName = "utf-8"
            Dim version As Integer = If(QRCodeVersion > 0, QRCodeVersion, -1)
            Dim datos As QRCodeData
            Using generador As New QRCodeGenerator()
                datos = generador.CreateQrCode(content, nivel, utf8, False, QRCodeGenerator.EciMode.Default, version)
            End Using
            Dim modulos = datos.ModuleMatrix
            Dim escala As Integer = Math.Max(1, QRCodeScale)
            Dim lado As Integer = modulos.Count
            Dim imagen As New Bitmap(lado * escala, lado * escala)
            Using g As Graphics = Graphics.FromImage(imagen)
                g.Clear(QRCodeBackgroundColor)
                Using pincel As New SolidBrush(QRCodeForegroundColor)
                    For y As Integer = 0 To lado - 1
                        For x As Integer = 0 To lado - 1
                            If modulos(y)(x) Then g.FillRectangle(pincel, x * escala, y * escala, escala, escala)
                        Next
                    Next
                End Using
            End Using
            Return imagen
        End Function

    End Class

End Namespace

Namespace ThoughtWorks.QRCode.Codec.Data
    Friend Module ModuloVacioData
    End Module
End Namespace

Namespace ThoughtWorks.QRCode.Codec.Util
    Friend Module ModuloVacioUtil
    End Module
End Namespace

Imports System.IO

''' <summary>
''' Images for the PDFs: iTextSharp.text.Image.GetInstance takes the image's bytes, so a bitmap
''' from the resources is saved in the given format first.
''' </summary>
Public Module ImagenesPDF

    Public Function ImagenEnBytes(imagen As System.Drawing.Image, formato As System.Drawing.Imaging.ImageFormat) As Byte()
        Using ms As New MemoryStream()
            imagen.Save(ms, formato)
            Return ms.ToArray()
        End Using
    End Function

End Module

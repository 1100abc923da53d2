' Stand-in for the FVIL image library's file writer (see the README).
Imports System.Drawing.Imaging

Namespace FVIL.File

    Public Class [Function]
        ' Writes the image in the format of the file's extension; .raw is the bare pixels, row by row.
        Public Shared Sub SaveImageFile(fileName As String, image As Data.CFviImage)
            Dim format As ImageFormat
            Select Case IO.Path.GetExtension(fileName).ToLowerInvariant()
                Case ".raw"
                    IO.File.WriteAllBytes(fileName, image.Pixels)
                    Return
                Case ".bmp", ".dib"
                    format = ImageFormat.Bmp
                Case ".png"
                    format = ImageFormat.Png
                Case ".jpg", ".jpeg"
                    If image.Binary Then Throw New CFviException(ErrorCodes.UnsupportedImage, "SaveImageFile")
                    format = ImageFormat.Jpeg
                Case ".tif", ".tiff"
                    format = ImageFormat.Tiff
                Case Else
                    Throw New CFviException(ErrorCodes.UnsupportedFormat, "SaveImageFile")
            End Select
            Using bmp = image.ToBitmap()
                bmp.Save(fileName, format)
            End Using
        End Sub
    End Class

End Namespace

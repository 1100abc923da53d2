' Stand-in for the FVIL image library's image (see the README): a width, a height, gray (one byte
' a pixel, 0-255) or binary (0 or 1 a pixel), and the pixels row by row.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace FVIL.Data

    Public Class CFviImage
        Friend Width As Integer
        Friend Height As Integer
        Friend Binary As Boolean
        Friend Pixels As Byte() = {}

        ' Makes the image this size and kind; the pixels are cleared when either changes.
        Friend Sub Allocate(newWidth As Integer, newHeight As Integer, newBinary As Boolean)
            If newWidth <> Width OrElse newHeight <> Height OrElse newBinary <> Binary Then
                Width = newWidth
                Height = newHeight
                Binary = newBinary
                Pixels = New Byte(newWidth * newHeight - 1) {}
            End If
        End Sub

        ' The pixels as a picture: gray levels, or black and white for a binary image.
        Friend Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(Width, Height, PixelFormat.Format24bppRgb)
            Dim data = bmp.LockBits(New Rectangle(0, 0, Width, Height), ImageLockMode.WriteOnly, bmp.PixelFormat)
            Dim row(data.Stride - 1) As Byte
            For y = 0 To Height - 1
                For x = 0 To Width - 1
                    Dim v = Pixels(y * Width + x) * If(Binary, 255, 1)
                    row(x * 3) = v
                    row(x * 3 + 1) = v
                    row(x * 3 + 2) = v
                Next
                Marshal.Copy(row, 0, data.Scan0 + y * data.Stride, row.Length)
            Next
            bmp.UnlockBits(data)
            Return bmp
        End Function
    End Class

End Namespace

Namespace FVIL.Data.Pattern

    Public Enum MaskBit
        None
    End Enum

End Namespace

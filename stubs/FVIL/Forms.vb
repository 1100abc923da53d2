' Stand-in for the FVIL image library's image view (see the README): paints Display.BkColor, then
' the image at Display.Magnification, with scroll bars, and the A-scope over it while it is on.
Imports System.Drawing.Drawing2D

Namespace FVIL.Forms

    Public Enum FocusMode
        None
    End Enum

    Public Class CFviImageView
        Inherits UserControl

        Private m_image As Data.CFviImage

        Public Property Display As New GDI.CFviDisplay
        Public Property EnableMouseGrip As Boolean
        Public Property EnableScrollBar As Boolean
        Public Property FocusMode As FocusMode

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Property Image As Data.CFviImage
            Get
                Return m_image
            End Get
            Set(value As Data.CFviImage)
                m_image = value
                Refresh()
            End Set
        End Property

        ' Sets Magnification so that the whole image fits the view.
        Public Sub FitImageSize()
            If m_image Is Nothing OrElse m_image.Width = 0 Then Return
            Display.Magnification = Math.Min(ClientSize.Width / m_image.Width, ClientSize.Height / m_image.Height)
        End Sub

        ' Shows the image's current pixels at the current magnification.
        Public Overrides Sub Refresh()
            Dim shown = If(m_image Is Nothing, Size.Empty, New Size(m_image.Width * Display.Magnification, m_image.Height * Display.Magnification))
            AutoScroll = EnableScrollBar
            AutoScrollMinSize = If(EnableScrollBar, shown, Size.Empty)
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Display.BkColor)
            If m_image Is Nothing OrElse m_image.Width = 0 Then Return
            Dim w = m_image.Width, h = m_image.Height, mag = CSng(Display.Magnification)
            e.Graphics.InterpolationMode = InterpolationMode.NearestNeighbor
            e.Graphics.PixelOffsetMode = PixelOffsetMode.Half
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            e.Graphics.ScaleTransform(mag, mag)
            Using bmp = m_image.ToBitmap()
                e.Graphics.DrawImage(bmp, 0, 0, w, h)
            End Using
            If Display.OverlayAscope.Enable AndAlso Display.OverlayAscope.Active AndAlso w > 1 Then
                ' The profile of the middle row: the higher the value, the higher the line.
                Dim top = If(m_image.Binary, 1, 255)
                Dim points(w - 1) As PointF
                For x = 0 To w - 1
                    points(x) = New PointF(x, (h - 1) * (1 - m_image.Pixels((h \ 2) * w + x) / top))
                Next
                Using pen As New Pen(Color.Lime, 1 / mag)
                    e.Graphics.DrawLines(pen, points)
                End Using
            End If
        End Sub
    End Class

End Namespace

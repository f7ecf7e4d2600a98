' Stand-in for the maker's image view control: draws the 8-bit image at the display's
' magnification, with the A-scope overlay of the middle row. Written from the sample's callers alone.
Namespace FVIL.Forms

    Public Enum FocusMode
        NONE
    End Enum

    Public Class CFviImageView
        Inherits System.Windows.Forms.ScrollableControl

        Private m_image As FVIL.Data.CFviImage

        Public Property Display As New FVIL.GDI.CFviDisplay()
        Public Property EnableMouseGrip As Boolean
        Public Property EnableScrollBar As Boolean
        Public Property FocusMode As FocusMode

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.Gray
        End Sub

        Public Property Image As FVIL.Data.CFviImage
            Get
                Return m_image
            End Get
            Set(ByVal value As FVIL.Data.CFviImage)
                m_image = value
                Refresh()
            End Set
        End Property

        ''' <summary>Sets the magnification at which the whole image fits the view.</summary>
        Public Sub FitImageSize()
            If m_image Is Nothing OrElse m_image.Pixels.Length = 0 Then Return
            Display.Magnification = Math.Min(Width / m_image.Width, Height / m_image.Height)
        End Sub

        ''' <summary>Brings the scroll range up to the image's size at the magnification, then repaints.</summary>
        Public Overrides Sub Refresh()
            Dim mag As Double = Display.Magnification
            AutoScroll = EnableScrollBar
            If m_image IsNot Nothing Then
                AutoScrollMinSize = New Size(CInt(m_image.Width * mag), CInt(m_image.Height * mag))
            End If
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If m_image Is Nothing OrElse m_image.Pixels.Length = 0 Then Return
            Dim mag As Single = CSng(Display.Magnification)
            Dim g As Graphics = e.Graphics
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
            Using bmp As Bitmap = m_image.ToBitmap()
                g.DrawImage(bmp, 0, 0, m_image.Width * mag, m_image.Height * mag)
            End Using
            Dim ascope As FVIL.GDI.CFviDrawAscope = Display.OverlayAscope
            If ascope.Enable AndAlso ascope.Active AndAlso m_image.Width > 1 Then
                ' The middle row's values as a line, 0 at the bottom and 255 at the top of the image.
                Dim row As Integer = m_image.Height \ 2 * m_image.Width
                Dim points(m_image.Width - 1) As PointF
                For x As Integer = 0 To m_image.Width - 1
                    points(x) = New PointF((x + 0.5F) * mag, (255 - m_image.Pixels(row + x)) * (m_image.Height - 1) / 255.0F * mag)
                Next
                g.DrawLines(Pens.Yellow, points)
            End If
        End Sub

    End Class

End Namespace

' Stand-in for the maker's vision library: set-up, timer, exception and the 8-bit gray image.
' Written from the sample's callers alone; it is not the maker's library.
Namespace FVIL

    Public Class _SetUp
        ''' <summary>The stand-in needs no set-up; the sample calls this once at Load.</summary>
        Public Shared Sub InitVisionLibrary()
        End Sub
    End Class

    Public Enum PixelMode
        PIXELMODE_SINGLE
    End Enum

    Public Class CFviTimeCounter
        Private ReadOnly m_watch As New Diagnostics.Stopwatch()

        Public Sub Start()
            m_watch.Restart()
        End Sub

        ''' <summary>Milliseconds since Start.</summary>
        Public Function [Stop]() As Double
            m_watch.Stop()
            Return m_watch.Elapsed.TotalMilliseconds
        End Function
    End Class

    ''' <summary>Error codes that the stand-in raises.</summary>
    Friend Module ErrorCodes
        Public Const NOT_OPENED As Integer = 2
        Public Const FILE_NOT_READ As Integer = 3
        Public Const NO_IMAGE As Integer = 4
        Public Const NO_TRIGGER As Integer = 5
        Public Const UNSUPPORTED_FORMAT As Integer = 12
        Public Const UNSUPPORTED_OBJECT As Integer = 21
    End Module

    Public Class CFviException
        Inherits Exception

        Public ReadOnly Property ErrorCode As Integer
        Public ReadOnly Property [Function] As String

        Public Sub New(ByVal code As Integer, ByVal func As String)
            MyBase.New(String.Format("code={0} func={1}", code, func))
            ErrorCode = code
            [Function] = func
        End Sub
    End Class

End Namespace

Namespace FVIL.Data

    ''' <summary>An 8-bit gray image, one byte a pixel, row by row.</summary>
    Public Class CFviImage
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property Pixels As Byte() = New Byte() {}

        Friend Sub Resize(ByVal w As Integer, ByVal h As Integer)
            If w <> Width OrElse h <> Height Then
                Width = w
                Height = h
                Pixels = New Byte(w * h - 1) {}
            End If
        End Sub

        Friend Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(Width, Height, Imaging.PixelFormat.Format32bppArgb)
            Dim argb(Pixels.Length - 1) As Integer
            For i As Integer = 0 To Pixels.Length - 1
                Dim v As Integer = Pixels(i)
                argb(i) = &HFF000000 Or (v << 16) Or (v << 8) Or v
            Next
            Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, Width, Height), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            Runtime.InteropServices.Marshal.Copy(argb, 0, data.Scan0, argb.Length)
            bmp.UnlockBits(data)
            Return bmp
        End Function
    End Class

End Namespace

Namespace FVIL.Data.Pattern

    Public Enum MaskBit
        BIT1
    End Enum

End Namespace

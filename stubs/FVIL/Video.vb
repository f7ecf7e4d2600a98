' Stand-in for the maker's capture board and its camera: no device is driven. A grab makes a
' test pattern from the board's settings. Written from the sample's callers alone.
Namespace FVIL.Video

    ''' <summary>Binarize setting of one channel; a structure, so every hand-over is a copy.</summary>
    Public Structure CFviVideoBinarize
        ''' <summary>0 gray, 1 binary.</summary>
        Public Property Mode As UInteger
        Public Property Threshold As UInteger
    End Structure

    Public Class CFviVideoFVC05
        Private m_opened As Boolean
        Private m_frame As Integer
        Private m_width As Integer = 640
        Private m_height As Integer = 480

        Public Property ErrorCode As Integer
        Public Property InputChannel As UInteger
        ''' <summary>0 normal, 1 internal trigger, 2 external trigger.</summary>
        Public Property Trigger As UInteger
        Public Property ExposureTime As UInteger = 1000
        Public Property VideoOffsetCH0 As Integer
        Public Property VideoOffsetCH1 As Integer
        Public Property BinarizeCH0 As CFviVideoBinarize
        Public Property BinarizeCH1 As CFviVideoBinarize

        ''' <summary>The input channel's binarize setting.</summary>
        Public ReadOnly Property Binarize As CFviVideoBinarize
            Get
                Return If(InputChannel = 0, BinarizeCH0, BinarizeCH1)
            End Get
        End Property

        Public Sub Open(ByVal board As Integer, ByVal channel As Integer)
            m_opened = True
        End Sub

        Public Function IsOpen() As Boolean
            Return m_opened
        End Function

        Public Sub Close()
            m_opened = False
        End Sub

        ''' <summary>Reads key=value lines; values are kept as read.</summary>
        Public Sub LoadIniFile(ByVal path As String)
            CheckOpened("LoadIniFile")
            Try
                For Each line As String In System.IO.File.ReadAllLines(path)
                    Dim pair As String() = line.Split("="c)
                    If pair.Length <> 2 Then Continue For
                    Dim value As String = pair(1).Trim()
                    Select Case pair(0).Trim()
                        Case "InputChannel" : InputChannel = UInteger.Parse(value)
                        Case "Trigger" : Trigger = UInteger.Parse(value)
                        Case "ExposureTime" : ExposureTime = UInteger.Parse(value)
                        Case "VideoOffsetCH0" : VideoOffsetCH0 = Integer.Parse(value)
                        Case "VideoOffsetCH1" : VideoOffsetCH1 = Integer.Parse(value)
                        Case "BinarizeModeCH0" : _BinarizeCH0.Mode = UInteger.Parse(value)
                        Case "BinarizeModeCH1" : _BinarizeCH1.Mode = UInteger.Parse(value)
                        Case "BinarizeThresholdCH0" : _BinarizeCH0.Threshold = UInteger.Parse(value)
                        Case "BinarizeThresholdCH1" : _BinarizeCH1.Threshold = UInteger.Parse(value)
                        Case "Width" : m_width = Integer.Parse(value)
                        Case "Height" : m_height = Integer.Parse(value)
                    End Select
                Next
            Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is FormatException _
                                       OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is UnauthorizedAccessException
                Fail(FILE_NOT_READ, "LoadIniFile")
            End Try
        End Sub

        ''' <summary>Gives the image the capture output's size.</summary>
        Public Sub ChangeImageSize(ByVal image As FVIL.Data.CFviImage)
            CheckOpened("ChangeImageSize")
            image.Resize(m_width, m_height)
        End Sub

        ''' <summary>
        ''' Fills the image with a diagonal ramp that moves each frame, scaled by the exposure and
        ''' shifted by the input channel's offset, then binarized where that channel's mode is 1.
        ''' </summary>
        Public Sub GrabImageSync(ByVal image As FVIL.Data.CFviImage)
            CheckOpened("GrabImageSync")
            ' No trigger line is wired to the stand-in, so an external trigger never comes.
            If Trigger = 2 Then Fail(NO_TRIGGER, "GrabImageSync")
            image.Resize(m_width, m_height)
            Dim offset As Integer = If(InputChannel = 0, VideoOffsetCH0, VideoOffsetCH1)
            Dim bin As CFviVideoBinarize = Binarize
            m_frame += 1
            For y As Integer = 0 To m_height - 1
                For x As Integer = 0 To m_width - 1
                    Dim v As Long = ((x + y + m_frame * 8) Mod 256) * CLng(ExposureTime) \ 1000 + offset \ 2
                    v = Math.Max(0, Math.Min(255, v))
                    If bin.Mode = 1 Then v = If(v >= bin.Threshold, 255, 0)
                    image.Pixels(y * m_width + x) = CByte(v)
                Next
            Next
        End Sub

        Private Sub CheckOpened(ByVal func As String)
            If Not m_opened Then Fail(NOT_OPENED, func)
        End Sub

        Private Sub Fail(ByVal code As Integer, ByVal func As String)
            ErrorCode = code
            Throw New CFviException(code, func)
        End Sub
    End Class

End Namespace

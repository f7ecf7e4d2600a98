''' <summary>
''' Checks the main window end to end. Each test agrees to the licence, loads a settings file
''' written for it, and then acts on the main window through the User helpers. Values are gathered
''' inside the steps on the program's thread and compared only after User.Run returns, once the
''' program has closed.
''' </summary>
Public Class JobTests

    <Fact>
    Sub StartShowsTheSettingsFilesValues()
        Dim shown As New List(Of Object)
        User.Run(Start("InputChannel=1", "Trigger=1", "ExposureTime=2000", "VideoOffsetCH1=-100",
                       "BinarizeModeCH1=1", "BinarizeThresholdCH1=77", "Width=320", "Height=240").Concat({
            Main(Sub(f)
                     shown.Add(Find(Of ComboBox)(f, "ComboBoxChannel").SelectedIndex)
                     shown.Add(Find(Of ComboBox)(f, "ComboBoxTrigger").SelectedIndex)
                     shown.Add(Find(Of NumericUpDown)(f, "NumericUpDownExposure").Value)
                     shown.Add(Find(Of NumericUpDown)(f, "NumericUpDownOffset").Value)
                     shown.Add(Find(Of ComboBox)(f, "ComboBoxBinarize").SelectedIndex)
                     shown.Add(Find(Of NumericUpDown)(f, "NumericUpDownThreshold").Value)
                     ' Width and height are packed into one number so that a single entry checks
                     ' both: 320 * 1000 + 240 = 320240.
                     shown.Add(View(f).Image.Width * 1000 + View(f).Image.Height)
                 End Sub)}).ToArray())
        ' NumericUpDown.Value is Decimal, hence the D suffixes on those entries.
        Assert.Equal(New Object() {1, 1, 2000D, -100D, 1, 77D, 320240}, shown.ToArray())
    End Sub

    <Fact>
    Sub GrabOneShowsAFrameAndItsTime()
        Dim time As String = Nothing
        Dim pixels As Byte() = Nothing
        User.Run(Start("Width=64", "Height=48").Concat({
            Main(Sub(f)
                     Click(f, "ButtonGrabOne")
                     time = Find(Of TextBox)(f, "TextBoxTime").Text
                     pixels = View(f).Image.Pixels
                 End Sub)}).ToArray())
        ' The time must be digits, a point and exactly three decimals, for example 12.345.
        Assert.Matches("^\d+\.\d{3}$", time)
        Assert.Equal(64 * 48, pixels.Length)
        ' More than 10 distinct values rules out a blank or binarized frame. In the stub, x + y
        ' alone spans 0 to 110 on a 64 by 48 image, so a frame has up to 111 distinct values.
        Assert.True(pixels.Distinct().Count() > 10)
    End Sub

    <Fact>
    Sub GrabContinueGrabsUntilStop()
        Dim first As Byte() = Nothing
        Dim stopped As Date
        Dim states As New List(Of Object)
        User.Run(Start().Concat({
            Main(Sub(f)
                     Click(f, "ButtonGrabContinue")
                     states.Add(Find(Of Button)(f, "ButtonGrabOne").Enabled)
                     ' ToArray copies the pixels because each grab refills the same buffer in
                     ' place while the size is unchanged; without the copy, the later comparison
                     ' would be against the live array.
                     first = View(f).Image.Pixels.ToArray()
                 End Sub),
            Function(f) Not View(f).Image.Pixels.SequenceEqual(first),
            Main(Sub(f)
                     Click(f, "ButtonGrabContinue")
                     states.Add(Find(Of Button)(f, "ButtonGrabOne").Enabled)
                     states.Add(Find(Of Button)(f, "ButtonGrabContinue").Text)
                     first = View(f).Image.Pixels.ToArray()
                     stopped = Date.Now
                 End Sub),
            Function(f) (Date.Now - stopped).TotalMilliseconds > 300,
            Main(Sub(f) Assert.Equal(first, View(f).Image.Pixels))}).ToArray())
        ' Single grab is expected to be disabled while grabbing continuously, enabled again after
        ' the stop, and the button's text to be back to Grab Continue.
        Assert.Equal(New Object() {False, True, "Grab Continue"}, states.ToArray())
    End Sub

    <Fact>
    Sub CaptureSettingsReachTheBoard()
        Dim board As FVIL.Video.CFviVideoFVC05 = Nothing
        User.Run(Start("VideoOffsetCH0=5").Concat({
            Main(Sub(f)
                     board = User.Board(f)
                     Find(Of ComboBox)(f, "ComboBoxChannel").SelectedIndex = 1
                     Find(Of ComboBox)(f, "ComboBoxTrigger").SelectedIndex = 1
                     Find(Of NumericUpDown)(f, "NumericUpDownExposure").Value = 500
                     Find(Of NumericUpDown)(f, "NumericUpDownOffset").Value = 30
                 End Sub)}).ToArray())
        ' The offset typed while channel 1 is selected must land in VideoOffsetCH1 (30), while CH0
        ' keeps the file's 5.
        Assert.Equal(New Object() {1UI, 1UI, 500UI, 5, 30},
                     New Object() {board.InputChannel, board.Trigger, board.ExposureTime, board.VideoOffsetCH0, board.VideoOffsetCH1})
    End Sub

    <Fact>
    Sub BinarizeReachesTheChannelAndTheNextGrab()
        Dim board As FVIL.Video.CFviVideoFVC05 = Nothing
        Dim pixels As Byte() = Nothing
        User.Run(Start("InputChannel=1", "Width=64", "Height=48").Concat({
            Main(Sub(f)
                     board = User.Board(f)
                     ' The file chose InputChannel=1, so the binarize controls must act on channel
                     ' 1 alone; BinarizeCH0.Mode staying 0 checks that.
                     Find(Of ComboBox)(f, "ComboBoxBinarize").SelectedIndex = 1
                     Find(Of NumericUpDown)(f, "NumericUpDownThreshold").Value = 100
                     Click(f, "ButtonGrabOne")
                     pixels = View(f).Image.Pixels
                 End Sub)}).ToArray())
        Assert.Equal(New Object() {0UI, 1UI, 100UI}, New Object() {board.BinarizeCH0.Mode, board.BinarizeCH1.Mode, board.BinarizeCH1.Threshold})
        ' With binarizing on, every pixel must be 0 or 255, and this grab is expected to show
        ' both.
        Assert.Equal(New Byte() {0, 255}, pixels.Distinct().OrderBy(Function(b) b).ToArray())
    End Sub

    <Fact>
    Sub ReloadShowsTheNewFilesValues()
        Dim second As String = Ini("ExposureTime=777", "Width=32", "Height=16")
        Dim shown As New List(Of Object)
        User.Run(Start("ExposureTime=2000").Concat({
            Main(Sub(f)
                     Click(f, "ButtonGrabContinue")
                     ' Open posts the click with BeginInvoke, so the timer tick returns before the
                     ' modal dialog opens and the next step can answer it.
                     Open(f, "ButtonReLoadIni")
                 End Sub),
            Function(f)
                If Not TypeOf f Is Fvc05_1chSample.Form_BROWSEINI Then Return False
                ' The dialog is expected to open with a path already filled in, before the new
                ' file's path replaces it.
                shown.Add(Find(Of TextBox)(f, "TextBoxIniFilePath").Text <> "")
                Return Settings(second)(f)
            End Function,
            Main(Sub(f)
                     shown.Add(Find(Of NumericUpDown)(f, "NumericUpDownExposure").Value)
                     shown.Add(Find(Of Button)(f, "ButtonGrabContinue").Text)
                     shown.Add(User.Board(f).IsOpen())
                     Click(f, "ButtonGrabOne")
                     shown.Add(View(f).Image.Pixels.Length)
                 End Sub)}).ToArray())
        ' After the reload, continuous grabbing is expected to have stopped, the board to still be
        ' open, and the next grab to use the new size: 32 * 16 = 512 pixels.
        Assert.Equal(New Object() {True, 777D, "Grab Continue", True, 32 * 16}, shown.ToArray())
    End Sub

    <Fact>
    Sub SaveImageWritesTheViewsImage()
        Dim folder As String = IO.Path.GetTempPath()
        Dim png As String = IO.Path.Combine(folder, Guid.NewGuid().ToString() & ".png")
        Dim raw As String = IO.Path.ChangeExtension(png, ".raw")
        Dim pixels As Byte() = Nothing
        User.Run(Start("Width=16", "Height=8").Concat({
            Main(Sub(f)
                     Click(f, "ButtonGrabOne")
                     pixels = View(f).Image.Pixels
                     Open(f, "ButtonSaveImage")
                 End Sub),
            SaveAs(png),
            Main(Sub(f) Open(f, "ButtonSaveImage")),
            SaveAs(raw)}).ToArray())
        Assert.Equal(pixels, IO.File.ReadAllBytes(raw))
        Using bmp As New Drawing.Bitmap(png)
            ' ToBitmap writes each gray byte into red, green and blue, so the PNG's green channel
            ' must equal the pixels; index i maps to x = i Mod 16 and y = i \ 16.
            Assert.Equal(pixels, Enumerable.Range(0, 16 * 8).Select(Function(i) bmp.GetPixel(i Mod 16, i \ 16).G).ToArray())
        End Using
    End Sub

    <Fact>
    Sub DisplaySizeSetsTheMagnification()
        Dim mags As New List(Of Double)
        Dim fit As Double
        User.Run(Start("Width=64", "Height=32").Concat({
            Main(Sub(f)
                     Dim view As FVIL.Forms.CFviImageView = User.View(f)
                     For Each name As String In {"ButtonPlus", "ButtonMag1", "ButtonMinus", "ButtonMinus", "ButtonPlus", "ButtonFit"}
                         Click(f, name)
                         mags.Add(view.Display.Magnification)
                     Next
                     ' The expected fit is worked out the way FitImageSize does it, from the
                     ' view's own size over 64 by 32.
                     fit = Math.Min(view.Width / 64, view.Height / 32)
                 End Sub)}).ToArray())
        ' The buttons are expected to step by 0.5 with a floor at 0.1: Plus 1.5, Mag1 1.0, Minus
        ' 0.5, Minus 0.1, Plus 0.6, then Fit. Rounding to six places absorbs floating-point error
        ' such as 0.1 + 0.5.
        Assert.Equal(New Double() {1.5, 1.0, 0.5, 0.1, 0.6, fit}, mags.Select(Function(m) Math.Round(m, 6)).ToArray())
    End Sub

    <Fact>
    Sub AscopeTurnsTheOverlayOnAndOff()
        Dim states As New List(Of Boolean)
        User.Run(Start().Concat({
            Main(Sub(f)
                     Dim ascope As FVIL.GDI.CFviDrawAscope = View(f).Display.OverlayAscope
                     For Each state As Boolean In {True, False}
                         Find(Of CheckBox)(f, "CheckBoxAscope").Checked = state
                         ' Both flags must follow the check box, because the view draws the
                         ' A-scope only when Enable and Active are both True.
                         states.Add(ascope.Enable And ascope.Active)
                     Next
                 End Sub)}).ToArray())
        Assert.Equal({True, False}, states.ToArray())
    End Sub

    <Fact>
    Sub CloseClosesTheBoard()
        Dim board As FVIL.Video.CFviVideoFVC05 = Nothing
        User.Run(Start().Concat({Main(Sub(f) board = User.Board(f))}).ToArray())
        ' The board is captured inside a step and read after the program has ended, so this checks
        ' that closing the main window closed it.
        Assert.False(board.IsOpen())
    End Sub

End Class

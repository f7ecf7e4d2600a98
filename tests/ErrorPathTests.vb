''' <summary>
''' Runs the program through User.Run to check its failure paths: declining or cancelling at start,
''' settings files that end in an error message, an external trigger during continuous grabbing, and
''' image saves that fail.
''' </summary>
Public Class ErrorPathTests

    <Fact>
    Sub DecliningTheLicenceOrCancellingTheSettingsFileEndsTheProgram()
        ' User.Run gives True only when the main window was still open after the last step, so
        ' False here means the program ended by itself.
        Assert.False(User.Run(Function(f) TypeOf f Is Fvc05_1chSample.dialogLicence AndAlso Click(f, "ButtonDecline")))
        Assert.False(User.Run(Agree(), Function(f) TypeOf f Is Fvc05_1chSample.Form_BROWSEINI AndAlso Click(f, "ButtonCancel")))
    End Sub

    <Theory>
    <InlineData("ErrorCode= 3", Nothing)>
    <InlineData("ErrorCode= ", "ExposureTime=0")>
    Sub ASettingsFileThatCannotBeShownGivesTheErrorCode(ByVal expected As String, ByVal line As String)
        ' With no line, a temp path that nothing writes stands for a missing file and code 3 is
        ' expected; the second case checks only the prefix, so any code after it passes.
        Dim path As String = If(line Is Nothing, IO.Path.Combine(IO.Path.GetTempPath(), "missing.ini"), Ini(line))
        Assert.True(User.Run(Agree(), Settings(path), Message(Sub(text) Assert.StartsWith(expected, text))))
    End Sub

    <Fact>
    Sub ExternalTriggerEndsContinuousGrabbing()
        Dim states As New List(Of Object)
        User.Run(Start("Trigger=2").Concat({
            Main(Sub(f) Click(f, "ButtonGrabContinue")),
            Message(Sub(text) Assert.Equal("ErrorCode= 5", text)),
            Main(Sub(f)
                     states.Add(Find(Of Button)(f, "ButtonGrabContinue").Text)
                     states.Add(Find(Of Button)(f, "ButtonGrabOne").Enabled)
                 End Sub)}).ToArray())
        Assert.Equal(New Object() {"Grab Continue", True}, states.ToArray())
    End Sub

    <Fact>
    Sub SaveErrorsShowTheRawHintOrTheClrMessage()
        ' The GUID-named folder is never created, so the .raw save fails with a message that names
        ' the folder, while the .pat save fails with code 21 and the Raw hint.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        User.Run(Start("Width=16", "Height=8").Concat({
            Main(Sub(f) Open(f, "ButtonSaveImage")),
            SaveAs(IO.Path.Combine(folder, "image.pat")),
            Message(Sub(text)
                        Assert.Contains("code=21", text)
                        Assert.EndsWith("Raw 形式で保存してください。", text)
                    End Sub),
            Main(Sub(f) Open(f, "ButtonSaveImage")),
            SaveAs(IO.Path.Combine(folder, "image.raw")),
            Message(Sub(text) Assert.Contains(folder, text))}).ToArray())
    End Sub

End Class

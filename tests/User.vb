<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its Sub Main on a thread of its own and answers each window in
''' turn, as a user would, from a WinForms timer on that thread.
''' </summary>
Friend Module User

    ''' <summary>
    ''' Each step is handed the topmost visible window until it returns True. When all steps are
    ''' done the main window is closed; True when it was still open then.
    ''' </summary>
    Function Run(ParamArray steps As Func(Of Form, Boolean)()) As Boolean
        Dim failure As Exception = Nothing
        Dim done As Integer = 0
        Dim leftOpen As Boolean = False
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Dim thread As New Threading.Thread(
            Sub()
                Dim timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick,
                    Sub()
                        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
                        If forms.Length = 0 Then Return
                        Try
                            If done = steps.Length Then
                                ' What is left open is closed from the top, the main window last.
                                If forms.Length > 1 AndAlso failure Is Nothing Then failure = New Exception("left open: " & forms.Last().Text)
                                forms.Last().Close()
                                leftOpen = True
                            ElseIf clock.Elapsed.TotalSeconds > 30 Then
                                Throw New TimeoutException("step " & done & " never came on " & forms.Last().Text)
                            ElseIf steps(done)(forms.Last()) Then
                                done += 1
                            End If
                        Catch ex As Exception
                            failure = ex
                            done = steps.Length
                        End Try
                    End Sub
                timer.Start()
                GetType(Fvc05_1chSample.Form_FVC051CHSAMPLE).Assembly.EntryPoint.Invoke(Nothing, Nothing)
                timer.Dispose()
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(60000), "the program did not end")
        If failure IsNot Nothing Then Throw New Exception("step failed", failure)
        Assert.Equal(steps.Length, done)
        Return leftOpen
    End Function

    Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True).Single(), T)
    End Function

    Function Click(ByVal f As Form, ByVal name As String) As Boolean
        Find(Of Button)(f, name).PerformClick()
        Return True
    End Function

    ''' <summary>Clicks a button that opens a window, once the timer's tick has returned.</summary>
    Sub Open(ByVal f As Form, ByVal name As String)
        f.BeginInvoke(New Action(Sub() Click(f, name)))
    End Sub

    ''' <summary>The board behind the main window.</summary>
    Function Board(ByVal f As Form) As FVIL.Video.CFviVideoFVC05
        Return DirectCast(f.GetType().GetField("m_video", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FVIL.Video.CFviVideoFVC05)
    End Function

    Function View(ByVal f As Form) As FVIL.Forms.CFviImageView
        Return Find(Of FVIL.Forms.CFviImageView)(f, "CFviImageView1")
    End Function

    ''' <summary>A settings file of these lines, in the temp folder.</summary>
    Function Ini(ParamArray lines As String()) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    Function Agree() As Func(Of Form, Boolean)
        Return Function(f) TypeOf f Is Fvc05_1chSample.dialogLicence AndAlso Click(f, "ButtonAgree")
    End Function

    ''' <summary>Types the path in the settings dialog and presses OK.</summary>
    Function Settings(ByVal path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is Fvc05_1chSample.Form_BROWSEINI Then Return False
                   Find(Of TextBox)(f, "TextBoxIniFilePath").Text = path
                   Return Click(f, "ButtonOK")
               End Function
    End Function

    ''' <summary>Agrees to the licence and loads a settings file of these lines.</summary>
    Function Start(ParamArray lines As String()) As Func(Of Form, Boolean)()
        Return {Agree(), Settings(Ini(lines))}
    End Function

    ''' <summary>Acts on the main window once it is on top.</summary>
    Function Main(ByVal act As Action(Of Form)) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is Fvc05_1chSample.Form_FVC051CHSAMPLE Then Return False
                   act(f)
                   Return True
               End Function
    End Function

    ''' <summary>Reads the message box on top, checks its text and presses OK.</summary>
    Function Message(ByVal check As Action(Of String)) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType().Name <> "MessageBoxForm" Then Return False
                   check(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                   f.Controls.OfType(Of Button)().First().PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Types the file name in the save dialog and presses Save.</summary>
    Function SaveAs(ByVal path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType().Name <> "DialogForm" Then Return False
                   Dim all As Control() = f.Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.Cast(Of Control)().Concat({c})).ToArray()
                   all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                   Return True
               End Function
    End Function

End Module

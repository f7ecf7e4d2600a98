''' <summary>
''' Starts the sample by running the main window's message loop until that window closes.
''' </summary>
Module Program

    Sub Main()
        System.Windows.Forms.Application.Run(New Form_FVC051CHSAMPLE())
    End Sub

End Module

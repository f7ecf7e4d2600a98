''' <summary>
''' 設定ファイル (.ini) の指定ダイアログ。OK 押下時のパスを strIniFilePath に残す。
''' </summary>
Public Class Form_BROWSEINI

    ''' <summary>
    ''' Set only by the OK handler, from the text box as it stands then; until OK is clicked it is
    ''' Nothing.
    ''' </summary>
    Public strIniFilePath As String

    '+Function+--------------------------------------------------------------------
    ' 機能      : 参照ボタン押下
    ' 返り値    : 
    ' 機能説明  : 選択されたファイルのパスをテキストボックスに表示する
    '-----------------------------------------------------------------Function-
    Private Sub ButtonBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click

        Dim openFileDlg As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog

        openFileDlg.Filter = "設定ファイル (*.ini)|*.ini|すべてのファイル (*.*)|*.*"
        ' Opens the file dialog on whatever path is already typed, so browsing starts from there.
        openFileDlg.FileName = TextBoxIniFilePath.Text

        ' On Cancel the text box keeps its previous path.
        If openFileDlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' Choosing a file only fills the text box; strIniFilePath still changes only on OK.
            TextBoxIniFilePath.Text = openFileDlg.FileName
        End If

    End Sub

    '+Function+--------------------------------------------------------------------
    ' 機能      : OKボタン押下
    ' 返り値    : 
    ' 機能説明  : 入力されたパスを返す (確認は呼び出し元が行う)
    '-----------------------------------------------------------------Function-
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        strIniFilePath = TextBoxIniFilePath.Text
    End Sub

End Class

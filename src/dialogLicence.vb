''' <summary>
''' 使用許諾ダイアログ。同意する (OK) の時のみサンプルが続行する。
''' </summary>
Public Class dialogLicence

End Class

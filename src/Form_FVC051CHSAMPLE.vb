' A Windows Forms sample that drives a two-channel CFviVideoFVC05 capture device through FVIL and
' shows what it captures. After the licence dialog is accepted, fnSetIniFile asks for an ini file,
' reopens the device, loads the file, resizes the shared image and copies the device settings into
' the controls. Single grabs and timer-driven continuous grabs both fill the one m_image, which
' the view displays after a manual Refresh. Setting handlers write to the device only while
' m_flgVideoOpened is true. Each catch block shows the device's ErrorCode instead of the exception
' text.
Imports System.Windows.Forms
Imports System.Threading

Imports FVIL.Video
Imports FVIL.File
Imports FVIL.GDI

Public Class Form_FVC051CHSAMPLE

#Region "メンバ変数"
    ''' <summary>
    ''' The single image buffer used for capture, display and saving; ChangeImageSize reshapes it to
    ''' match the device settings, and the view is bound to it in Shown.
    ''' </summary>
    Private m_image As New FVIL.Data.CFviImage          ' Camera Image
    Private m_video As New FVIL.Video.CFviVideoFVC05    ' Video Caputure CLASS
    Private m_timer As New FVIL.CFviTimeCounter         ' Time counter
    ''' <summary>
    ''' Holds the last device error code read inside a catch block; it is used only to build the
    ''' error message.
    ''' </summary>
    Private intErr As Integer
    Public m_strIniFilePath As String
    ''' <summary>
    ''' Set right after a successful Open and cleared on Close; every setting handler checks it, so
    ''' control changes made before the device is open never reach the device.
    ''' </summary>
    Private m_flgVideoOpened As Boolean
    ''' <summary>
    ''' True while timer-driven continuous grabbing runs; the Grab Continue button toggles it, and
    ''' reload or a grab failure clears it.
    ''' </summary>
    Private m_flgFreerun As Boolean

#End Region

    '+Function+--------------------------------------------------------------------
    ' 機能      : 初期化処理
    ' 返り値    : 
    ' 機能説明  : 
    '-----------------------------------------------------------------Function-
    Private Sub FormMainLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialises the vision library at load time, before any device open, grab or view
        ' binding happens.
        FVIL._SetUp.InitVisionLibrary()

        ' Both flags start false, so the SelectedIndex assignments below fire their change
        ' handlers without touching the device.
        m_flgVideoOpened = False
        m_flgFreerun = False
        TextBoxTime.Text = "0"

        ' Items
        ComboBoxChannel.Items.Clear()
        ' Item order matters: the selected index is cast straight to InputChannel, so index 0 is
        ' channel 0 and index 1 is channel 1.
        ComboBoxChannel.Items.Add("0CH")
        ComboBoxChannel.Items.Add("1CH")
        ComboBoxChannel.SelectedIndex = 0

        ' The index is cast directly to the Trigger value, so entries must stay in the order
        ' normal, internal trigger, external trigger (indices 0 to 2).
        ComboBoxTrigger.Items.Clear()
        ComboBoxTrigger.Items.Add("ノーマル")
        ComboBoxTrigger.Items.Add("内部トリガ")
        ComboBoxTrigger.Items.Add("外部トリガ")
        ComboBoxTrigger.SelectedIndex = 0

        ' The index becomes the binarize Mode: 0 for gray and 1 for binary.
        ComboBoxBinarize.Items.Clear()
        ComboBoxBinarize.Items.Add("グレイ")
        ComboBoxBinarize.Items.Add("２値")
        ComboBoxBinarize.SelectedIndex = 0


    End Sub

    '+Function+--------------------------------------------------------------------
    ' 機能      : 表示処理
    ' 返り値    : 
    ' 機能説明  : 
    '-----------------------------------------------------------------Function-
    Private Sub formMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' If the licence dialog is not accepted, the form closes before the device is ever opened,
        ' so the closing handler finds m_flgVideoOpened false.
        Dim dlg As New dialogLicence()
        If dlg.ShowDialog(Me) <> DialogResult.OK Then
            Me.Close()
            Return
        End If

        '-------------------------------------------------------------
        'ファイルのセット
        '-------------------------------------------------------------
        fnSetIniFile()

        '-------------------------------------------------------------
        'Viewに画像を関連づけて更新
        '-------------------------------------------------------------
        CFviImageView1.Image = m_image

    End Sub

    ''' <summary>
    ''' Closes the device only if this form opened it; closing is the last step, after which the
    ''' view and image are released.
    ''' </summary>
    Private Sub FormMainFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Viewと関連づけていた画像が開放されるため最後に破棄をかける
        '  ※アプリにより順番が異なる場合がある

        If m_flgVideoOpened Then
            m_video.Close()
            m_flgVideoOpened = False
        End If

    End Sub

    ''' <summary>
    ''' Shared by Shown and the reload button. A cancelled or empty path closes the whole form. On
    ''' an error the message is shown and the form stays open, possibly with the device already
    ''' opened.
    ''' </summary>
    Private Sub fnSetIniFile()
        ' ファイルパス取得
        m_strIniFilePath = ""
        ' Uses the default instance of Form_BROWSEINI and reads its path only after OK; on cancel
        ' m_strIniFilePath stays "", which leads to the Close branch below.
        If Form_BROWSEINI.ShowDialog(Me) = DialogResult.OK Then
            ' OK押下時
            m_strIniFilePath = Form_BROWSEINI.strIniFilePath
        End If

        If m_strIniFilePath.Length > 0 Then
            Try

                '-------------------------------------------------------------
                'Iniファイル設定
                '-------------------------------------------------------------
                If m_video.IsOpen() Then
                    'オープンしたままだとImageを開放するタイミングでエラーが発生するため、
                    'キャプチャーイメージとのデータの整合をとるため、一度クローズを行う
                    m_video.Close()
                    m_flgVideoOpened = False
                End If

                ' Any earlier session is closed first. The flag is set immediately after Open, so
                ' if a later step throws, the closing handler still closes the device.
                m_video.Open(-1, 0)     'Video Open
                m_flgVideoOpened = True

                'Sleep時間を取得
                Thread.Sleep(350)

                'ビデオファイル設定（Open後）
                If m_strIniFilePath.Length > 0 Then
                    ' Settings come from the ini file after Open. ChangeImageSize then runs, so
                    ' m_image takes the geometry those settings define.
                    m_video.LoadIniFile(m_strIniFilePath)
                End If

                ' *** ver1.0.4追加 ***
                m_video.ChangeImageSize(m_image)

                '-------------------------------------------------------------
                'コントロール初期選択状態
                '-------------------------------------------------------------

                ComboBoxChannel.SelectedIndex = CInt(m_video.InputChannel)
                ' With the flag now true, each of these assignments fires its change handler,
                ' which writes the same value back to the device. A device value outside the combo
                ' range throws, and the catch below handles it.
                ComboBoxTrigger.SelectedIndex = CInt(m_video.Trigger)
                ' The NumericUpDown throws if the device value is outside its Minimum/Maximum; the
                ' error dialog then reports it.
                NumericUpDownExposure.Value = m_video.ExposureTime

                ' 【CH0or1オフセット一部未対応】
                ' 一つのカメラにて、同時イメージ収集を行う場合、現時点でハード的に接続IOを制限しており
                ' 内部的には常時表示されているが、実質のタイミングとしては動作しないため、CH0,1以外を選択
                ' した場合、イメージが表示されたとしても表示されない。またCH0,1選択時も同様に片方のCH表示
                ' が安定して行われない可能性がある。
                If m_video.InputChannel = 0 Then
                    ' Only the current channel's offset and binarize settings are shown; the other
                    ' channel's values are not loaded into any control.
                    NumericUpDownOffset.Value = m_video.VideoOffsetCH0
                    ComboBoxBinarize.SelectedIndex = CInt(m_video.BinarizeCH0.Mode)
                    NumericUpDownThreshold.Value = m_video.BinarizeCH0.Threshold
                Else
                    NumericUpDownOffset.Value = m_video.VideoOffsetCH1
                    ComboBoxBinarize.SelectedIndex = CInt(m_video.BinarizeCH1.Mode)
                    NumericUpDownThreshold.Value = m_video.BinarizeCH1.Threshold
                End If

            Catch ex As Exception
                'エラー処理
                intErr = m_video.ErrorCode
                ' The message reports m_video.ErrorCode, so a non-device exception may show a code
                ' unrelated to it.
                MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' No path chosen: the form closes, and this also happens when the reload button is
            ' cancelled.
            Me.Close()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Times one synchronous grab into m_image and shows the elapsed value to three decimals
    ''' (12.3456 shows as 12.346). The view does not repaint on its own, so it is refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonGrabOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabOne.Click

        Try
            m_timer.Start()
            m_video.GrabImageSync(m_image)
            Dim t As Double = m_timer.Stop()
            '処理時間格納
            TextBoxTime.Text = t.ToString("0.000")
            'Viewを手動更新
            CFviImageView1.Refresh()

        Catch ex As Exception
            'エラー処理
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles continuous mode. Grab One is disabled while it runs, so the two grab paths never
    ''' overlap.
    ''' </summary>
    Private Sub ButtonGrabContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabContinue.Click

        If m_flgFreerun Then
            ' 送出中の場合

            ' キャプチャーイメージの送出を停止
            ButtonGrabContinue.Text = "Grab Continue"
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False

        Else

            ' キャプチャーイメージの送出を開始
            ButtonGrabContinue.Text = "Stop"
            ButtonGrabOne.Enabled = False
            m_flgFreerun = True
            ' Sets the delay between the end of one tick and the next grab, since each tick
            ' restarts the timer only after its grab finishes.
            Timer1.Interval = 100
            Timer1.Start()
        End If

        ' Lets the new button text paint immediately.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The timer is stopped for the whole grab and re-enabled afterwards, so grabs never queue up.
    ''' If a grab takes 30 ms, the cycle is about 130 ms. While the device is closed, ticks keep
    ''' coming but do nothing except refresh the view.
    ''' </summary>
    Private Sub Timer1Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        Try

            If m_flgVideoOpened Then
                'カメラスルー時のみ処理を行う
                m_timer.Start()
                m_video.GrabImageSync(m_image)
                Dim t As Double = m_timer.Stop()
                '処理時間格納
                TextBoxTime.Text = t.ToString("0.000")
            End If

            ' The timer is re-enabled only after a successful tick; a throw goes to the catch,
            ' which leaves it off.
            Timer1.Enabled = True
        Catch ex As Exception
            'キャプチャーイメージの送出を停止
            ButtonGrabContinue.Text = "Grab Continue"
            ' A grab failure resets the UI exactly as the Stop button does, so continuous mode
            ' ends before the error dialog appears.
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False

            'エラー処理
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Viewを手動更新
        CFviImageView1.Refresh()
    End Sub

    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged

        Try

            If m_flgVideoOpened Then

                ' The selected index becomes the channel number directly (0 or 1).
                m_video.InputChannel = CUInt(ComboBoxChannel.SelectedIndex)

            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxTrigger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxTrigger.SelectedIndexChanged

        Try
            If m_flgVideoOpened Then

                'トリガ設定
                m_video.Trigger = CUInt(ComboBoxTrigger.SelectedIndex)

                'Sleep時間を取得
                Thread.Sleep(350)

            End If

        Catch ex As Exception
            ' The same 350 ms pause as after Open follows the trigger change; any exception from
            ' the change itself lands here.
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ExposureValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownExposure.ValueChanged

        Try
            If m_flgVideoOpened Then

                ' Convert.ToUInt32 rounds the decimal value and throws OverflowException for
                ' negatives, which the catch below reports.
                m_video.ExposureTime = Convert.ToUInt32(NumericUpDownExposure.Value)

            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericUpDownOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownOffset.ValueChanged

        Try
            If m_flgVideoOpened Then

                ' The target channel comes from the combo index, not from m_video.InputChannel:
                ' index 0 writes CH0 and any other index writes CH1.
                If ComboBoxChannel.SelectedIndex = 0 Then
                    m_video.VideoOffsetCH0 = Convert.ToInt32(NumericUpDownOffset.Value)
                Else
                    m_video.VideoOffsetCH1 = Convert.ToInt32(NumericUpDownOffset.Value)
                End If

            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxBinarize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBinarize.SelectedIndexChanged

        Try
            If m_flgVideoOpened Then

                ' Copies the device's current Binarize setting, changes only Mode and writes it to
                ' the selected channel. m_image is then reshaped, because the mode can change the
                ' capture format; threshold changes skip this step.
                Dim binarize As FVIL.Video.CFviVideoBinarize = m_video.Binarize
                binarize.Mode = CUInt(ComboBoxBinarize.SelectedIndex)
                If ComboBoxChannel.SelectedIndex = 0 Then
                    m_video.BinarizeCH0 = binarize
                Else
                    m_video.BinarizeCH1 = binarize
                End If
                m_video.ChangeImageSize(m_image)
            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericUpDownThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownThreshold.ValueChanged

        Try
            If m_flgVideoOpened Then

                ' Same read-modify-write as the mode handler, but only Threshold changes, and the
                ' image size is left alone.
                Dim binarize As FVIL.Video.CFviVideoBinarize = m_video.Binarize
                binarize.Threshold = Convert.ToUInt32(NumericUpDownThreshold.Value)
                If ComboBoxChannel.SelectedIndex = 0 Then
                    m_video.BinarizeCH0 = binarize
                Else
                    m_video.BinarizeCH1 = binarize
                End If
            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString(), "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Stops continuous grabbing and pumps pending messages before fnSetIniFile closes and reopens
    ''' the device, so no tick grabs during the reopen.
    ''' </summary>
    Private Sub ButtonReLoadIni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReLoadIni.Click

        If m_flgFreerun Then
            ' 送出中の場合

            ' キャプチャーイメージの送出を停止
            ButtonGrabContinue.Text = "Grab Continue"
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False

            ' *** ver1.0.4追加 ***
            Application.DoEvents()

        End If

        ' Cancelling the ini dialog here closes the whole form, as it does at startup.
        fnSetIniFile()

    End Sub

    Private Sub ButtonSaveImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveImage.Click

        Dim saveFileDlg As SaveFileDialog = New SaveFileDialog

        ' The first filter entry combines every supported extension. The later entries narrow it
        ' to one format each, ending with all files.
        saveFileDlg.Filter = "画像ファイル(*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat)|*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat"
        saveFileDlg.Filter &= "|Bitmap ファイル (*.bmp;*.dib)|*.bmp;*.dib"
        saveFileDlg.Filter &= "|Png ファイル (*.png)|*.png"
        saveFileDlg.Filter &= "|Jpeg ファイル (*.jpg;*.jpeg)|*.jpg;*.jpeg"
        saveFileDlg.Filter &= "|Tiff ファイル (*.tif;*.tiff)|*.tif;*.tiff"
        saveFileDlg.Filter &= "|Raw ファイル (*.raw)|*.raw"
        saveFileDlg.Filter &= "|すべてのファイル (*.*)|*.*"

        ' 上書き確認する
        saveFileDlg.OverwritePrompt = True

        If saveFileDlg.ShowDialog(Me) = DialogResult.OK Then

            ' OKボタン押下時
            Try

                ' ファイル保存実行
                FVIL.File.Function.SaveImageFile(saveFileDlg.FileName, CFviImageView1.Image)

            Catch ex As FVIL.CFviException
                ' ライブラリから発行された例外の場合
                'エラー処理
                Dim msg As String = String.Format("ライブラリが例外を発行しました。code={0} func={1}", ex.ErrorCode, ex.Function)
                ' Error codes 21 and 12 add a hint to save in Raw format; all other codes show
                ' only the code and function name.
                Select Case ex.ErrorCode
                    Case 21, 12
                        ' 非対応オブジェクトの場合のメッセージ
                        msg &= vbCrLf & "サポートされていない画像オブジェクトです。"
                        msg &= vbCrLf & "Raw 形式で保存してください。"
                    Case Else
                        ' その他
                End Select
                MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                ' CLR例外の場合
                'エラー処理
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub ButtonMag1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMag1.Click
        ' Resets the zoom to 1:1; Fit and the plus and minus buttons change the same
        ' Magnification.
        CFviImageView1.Display.Magnification = 1.0

        'Viewを手動更新
        CFviImageView1.Refresh()
    End Sub

    Private Sub ButtonFit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFit.Click
        CFviImageView1.FitImageSize()

        'Viewを手動更新
        CFviImageView1.Refresh()
    End Sub

    ''' <summary>
    ''' Zooms in by a fixed 0.5 step, for example from 1.0 to 1.5, with no upper limit.
    ''' </summary>
    Private Sub ButtonPlus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPlus.Click
        Dim MagDouble As Double = CFviImageView1.Display.Magnification
        MagDouble += 0.5
        CFviImageView1.Display.Magnification = MagDouble

        'Viewを手動更新
        CFviImageView1.Refresh()
    End Sub

    Private Sub ButtonMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMinus.Click
        Dim MagDouble As Double = CFviImageView1.Display.Magnification
        MagDouble -= 0.5
        ' Keeps the magnification positive. From 0.5 the step gives 0, which is clamped to 0.1,
        ' and from 0.1 it gives -0.4, which is also clamped to 0.1.
        If MagDouble <= 0 Then
            MagDouble = 0.1
        End If

        CFviImageView1.Display.Magnification = MagDouble

        'Viewを手動更新
        CFviImageView1.Refresh()
    End Sub

    Private Sub CheckBoxAScope_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAscope.CheckedChanged
        ' The indeterminate state counts as checked; Enable and Active are always switched
        ' together.
        If CheckBoxAscope.CheckState <> CheckState.Unchecked Then
            CFviImageView1.Display.OverlayAscope.Enable = True
            CFviImageView1.Display.OverlayAscope.Active = True
        Else
            CFviImageView1.Display.OverlayAscope.Enable = False
            CFviImageView1.Display.OverlayAscope.Active = False
        End If

        'Viewを手動更新
        CFviImageView1.Refresh()

    End Sub

End Class

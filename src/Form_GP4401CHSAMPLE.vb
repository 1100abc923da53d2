' A Windows Forms sample that drives a video capture device through the FVIL library and shows
' what it grabs. When the form is shown, a licence dialog must be accepted. The user then picks an
' ini file and channel, the device is opened and configured, and its current parameters are copied
' into the controls. Single grabs and a 100 ms free-run timer both capture synchronously into one
' shared image, which the viewer displays, and each grab is timed. The control change handlers
' send values to the device only while the opened flag is set, and closing the form closes the
' device.
Imports FVIL


Public Class Form_GP4401CHSAMPLE

    ''' <summary>
    ''' The one image buffer for the whole form: grabs write into it, the viewer displays it, and
    ''' ChangeImageSize reshapes it after the device is opened and after the binarize mode changes.
    ''' </summary>
    Private m_image As New FVIL.Data.CFviImage
    Private m_strIniFilePath As String
    Private m_video As New FVIL.Video.CFviVideoGP440
    Private m_timer As New FVIL.CFviTimeCounter
    Private dblTime As Double
    Private intErr As Integer
    ''' <summary>
    ''' Gates every handler that talks to the device. It is set only after Open returns and cleared
    ''' when the device is closed.
    ''' </summary>
    Private m_flgVideoOpened As Boolean
    ''' <summary>
    ''' True while the timer is grabbing continuously; while it is set, the single-grab button stays
    ''' disabled.
    ''' </summary>
    Private m_flgFreerun As Boolean

    Private Sub FormMainLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        '# ライセンスの初期化
        FVIL._SetUp.InitVisionLibrary()

        ' 変数の初期化
        m_flgVideoOpened = False    'デバイス開く フラグ
        m_flgFreerun = False    'フリーラン フラグ
        TextBoxTime.Text = "0"

        'トリガモードコンボボックスの設定
        ComboBoxTrigger.Items.Clear()
        ComboBoxTrigger.Items.Add("ノーマル")
        ComboBoxTrigger.Items.Add("内部トリガ")
        ComboBoxTrigger.Items.Add("外部トリガ")
        ' Assigning SelectedIndex here already fires the change handler, but the opened flag is
        ' still False, so nothing is sent to the device.
        ComboBoxTrigger.SelectedIndex = 0

        '二値化タイプコンボボックスの設定
        ComboBoxBinarizeMode.Items.Clear()
        ComboBoxBinarizeMode.Items.Add("グレイ")
        ComboBoxBinarizeMode.Items.Add("二値")
        ComboBoxBinarizeMode.SelectedIndex = 0
    End Sub

    Private Sub formMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '# デバッグ時にはコメントにすること
        Dim dlgLicence As New dialogLicence

        ' Any result other than OK closes the form before the ini dialog appears, so no device is
        ' ever opened.
        If dlgLicence.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
            Me.Close()
            Return
        End If

        ' This can close the form itself if the ini dialog is cancelled; the viewer assignment
        ' below still runs in that case.
        fnSetIniFile()

        ' 画像の表示
        CFviImageView1.Image = m_image
    End Sub

    Private Sub FormMainFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Checks the form's own flag rather than the device, so a device left open by a failure
        ' after Open is still closed here.
        If (m_flgVideoOpened = True) Then
            m_video.Close()
            m_flgVideoOpened = False
        End If
    End Sub

    ''' <summary>
    ''' Runs at startup and on reload. It takes an ini path and channel from the browse dialog,
    ''' reopens the device, loads the ini, sizes the image, then mirrors the device settings into
    ''' the controls.
    ''' </summary>
    Private Sub fnSetIniFile()
        'ini ファイルのパスの指定
        m_strIniFilePath = ""

        ' Uses the default instance of Form_BROWSEINI, and reads strIniFilePath and
        ' SelectChannelNo from that same instance below.
        ' Mono's ShowDialog keeps that instance's last answer; cleared so that only OK goes on.
        Form_BROWSEINI.DialogResult = Windows.Forms.DialogResult.None
        Select Case Form_BROWSEINI.ShowDialog(Me)
            Case Windows.Forms.DialogResult.OK
                m_strIniFilePath = Form_BROWSEINI.strIniFilePath
            Case Else
                ' Cancelling closes this form, even during a reload from the button.
                Me.Close()
                Return
        End Select

        'デバイスのオープン
        Try
            'iniファイルの読み込み
            If (m_video.IsOpen = True) Then
                ' On reload the device is already open, so it is closed before Open is called
                ' again.
                m_video.Close()
                m_flgVideoOpened = False
            End If
            m_video.Open(-1, Form_BROWSEINI.SelectChannelNo)
            ' The flag is set before the ini is loaded, so if a later step throws, the flag stays
            ' True and the handlers will still address the device.
            m_flgVideoOpened = True
            ' Waits after opening before the ini load touches the device. The trigger handler uses
            ' the same 350 ms pause.
            Threading.Thread.Sleep(350)
            ' An empty path skips the load and keeps whatever settings the device already has.
            If (m_strIniFilePath.Length > 0) Then
                m_video.LoadIniFile(m_strIniFilePath)
            End If
            ' Must come after the ini load, because the ini can change the settings that decide
            ' the image's size and format.
            m_video.ChangeImageSize(m_image)

            'フォームにパラメータの反映

            ' Trigger Mode
            ' Setting SelectedIndex fires the trigger handler, which writes the mode back and
            ' blocks for another 350 ms. The index must be 0 to 2, matching the three items added
            ' in Load; anything else throws and lands in the Catch.
            ComboBoxTrigger.SelectedIndex = m_video.Trigger

            ' Video Offset
            ' Value must stay within the control's range (offset -128 to 127, exposure 1 to
            ' 3276799, threshold 0 to 255), or it throws and the remaining controls are left
            ' unset.
            NumericUpDownOffset.Value = m_video.VideoOffset

            ' Exposure
            NumericUpDownExposure.Value = m_video.ExposureTime

            ' Binarize Mode
            ComboBoxBinarizeMode.SelectedIndex = m_video.Binarize.Mode

            ' Threshold
            NumericUpDownThreshold.Value = m_video.Binarize.Threshold

        Catch ex As Exception
            ' Failures report only the device's ErrorCode, and the device stays open.
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub ButtonGrabOne_Click(sender As Object, e As EventArgs) Handles ButtonGrabOne.Click
        '画像の取り込み時間測定負荷軽減のため外部で宣言
        Try
            ' Only the synchronous grab sits between Start and Stop, so UI formatting and redraw
            ' are left out of the measured time.
            m_timer.Start()

            m_video.GrabImageSync(m_image)

            m_timer.Stop()

            dblTime = m_timer.GetTime(True)

            ' The "#" drops a leading zero: 0.012345 shows as ".0123", and 1.5 shows as "1.5000".
            TextBoxTime.Text = String.Format("{0:#.0000}", dblTime)

            ' The grab filled m_image in place, so the viewer must be redrawn to show the new
            ' frame.
            CFviImageView1.Refresh()

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

    End Sub

    Private Sub ButtonGrabContinue_Click(sender As Object, e As EventArgs) Handles ButtonGrabContinue.Click
        ' The button toggles free-run. Stopping re-enables the single grab, and starting disables
        ' it so the two cannot grab at the same time.
        If (m_flgFreerun = True) Then
            ButtonGrabContinue.Text = "Grab Continue"

            ButtonGrabOne.Enabled = True
            m_flgFreerun = False

            Timer1.Enabled = False
        Else
            ButtonGrabContinue.Text = "Stop"

            ButtonGrabOne.Enabled = False
            m_flgFreerun = True

            ' Each tick stops the timer and re-enables it only after its grab finishes, so 100 ms
            ' is the gap between grabs and the real rate falls below 10 per second as grabs slow
            ' down.
            Timer1.Interval = 100   '100[ms]
            Timer1.Start()
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The timer is stopped first so that no further tick can start while a slow grab or a modal
    ''' error box is running.
    ''' </summary>
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '画像の取り込み時間測定負荷軽減のため外部で宣言
        Timer1.Stop()

        Try
            ' If no device is open, the timer keeps re-arming without grabbing.
            If (m_flgVideoOpened = True) Then
                m_timer.Start()

                m_video.GrabImageSync(m_image)

                m_timer.Stop()

                dblTime = m_timer.GetTime(True)

                TextBoxTime.Text = String.Format("{0:#.0000}", dblTime)
            End If

            Timer1.Enabled = True

        Catch ex As Exception
            ' A failed grab leaves free-run entirely, with the same state changes as the toggle's
            ' stop branch.
            ButtonGrabContinue.Text = "Grab Continue"

            ButtonGrabOne.Enabled = True
            m_flgFreerun = False

            Timer1.Enabled = False

            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        CFviImageView1.Refresh()

    End Sub

    Private Sub ComboBoxTrigger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxTrigger.SelectedIndexChanged
        Try
            If (m_flgVideoOpened = True) Then
                ' The combo index is passed straight through as the trigger mode, so the item
                ' order set in Load is the mapping.
                m_video.Trigger = ComboBoxTrigger.SelectedIndex

                ' This blocks the UI thread for 350 ms on every change, including the change that
                ' fnSetIniFile makes.
                Threading.Thread.Sleep(350)
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub OffsetValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownOffset.ValueChanged
        Try
            If (m_flgVideoOpened = True) Then
                ' The Decimal control value is converted implicitly to the property's type.
                m_video.VideoOffset = NumericUpDownOffset.Value
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub ExposureValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownExposure.ValueChanged
        Try
            If (m_flgVideoOpened = True) Then
                m_video.ExposureTime = NumericUpDownExposure.Value
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub ComboBoxBinarizeMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBinarizeMode.SelectedIndexChanged
        Try
            If (m_flgVideoOpened = True) Then
                ' Read, change one field, assign back: the whole binarize setting is written to
                ' the device, and the threshold keeps its current value.
                Dim binarize As FVIL.Video.CFviVideoBinarize
                binarize = m_video.Binarize
                binarize.Mode = ComboBoxBinarizeMode.SelectedIndex
                m_video.Binarize = binarize

                ' A mode change can alter the grabbed format, so the shared image is reshaped. A
                ' threshold change does not do this.
                m_video.ChangeImageSize(m_image)
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub ThresholdValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownThreshold.ValueChanged
        Try
            If (m_flgVideoOpened = True) Then
                Dim binarize As FVIL.Video.CFviVideoBinarize
                binarize = m_video.Binarize
                binarize.Threshold = NumericUpDownThreshold.Value
                m_video.Binarize = binarize
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode : " & intErr.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    Private Sub ButtonReLoadIni_Click(sender As Object, e As EventArgs) Handles ButtonReLoadIni.Click
        ' Free-run is stopped before the device is reopened, so no tick grabs during the reload.
        If (m_flgFreerun = True) Then
            ButtonGrabContinue.Text = "Grab Continue"

            ButtonGrabOne.Enabled = True
            m_flgFreerun = False

            Timer1.Enabled = False

            Application.DoEvents()
        End If

        fnSetIniFile()
    End Sub

    Private Sub ButtonSaveImage_Click(sender As Object, e As EventArgs) Handles ButtonSaveImage.Click
        Dim dialog As New SaveFileDialog

        ' The first filter entry, which is the default, accepts all the listed image types
        ' together.
        dialog.Filter = "画像ファイル(*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat)|*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat"
        dialog.Filter += "|Bitmap ファイル (*.bmp;*.dib)|*.bmp;*.dib"
        dialog.Filter += "|Png ファイル (*.png)|*.png"
        dialog.Filter += "|Jpeg ファイル (*.jpg;*.jpeg)|*.jpg;*.jpeg"
        dialog.Filter += "|Tiff ファイル (*.tif;*.tiff)|*.tif;*.tiff"
        dialog.Filter += "|Raw ファイル (*.raw)|*.raw"
        dialog.Filter += "|すべてのファイル (*.*)|*.*"
        dialog.OverwritePrompt = True

        If (dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            Try
                ' The viewer's image is m_image, so this saves the last grabbed frame.
                FVIL.File.Function.SaveImageFile(dialog.FileName, CFviImageView1.Image)
            Catch ex As FVIL.CFviException
                Dim msg As String = String.Format("ライブラリが例外を発行しました。code={0} func={1}", ex.ErrorCode, ex.Function)

                Select Case (ex.ErrorCode)
                    ' For these two library codes, the message adds that the image object is
                    ' unsupported and should be saved as Raw.
                    Case 12, 21
                        msg += vbCrLf & "サポートされていない画像オブジェクトです。"
                        msg += vbCrLf & "Raw 形式で保存してください。"
                End Select

                MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                ' Errors that do not come from the library show only their message text.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub ButtonMag1_Click(sender As Object, e As EventArgs) Handles ButtonMag1.Click
        CFviImageView1.Display.Magnification = 1
        CFviImageView1.Refresh()
    End Sub

    Private Sub ButtonFit_Click(sender As Object, e As EventArgs) Handles ButtonFit.Click
        CFviImageView1.FitImageSize()
        CFviImageView1.Refresh()
    End Sub

    Private Sub ButtonPlus_Click(sender As Object, e As EventArgs) Handles ButtonPlus.Click
        Dim dblMagnification As Double

        dblMagnification = CFviImageView1.Display.Magnification
        ' Each press adds 0.5 with no upper limit, for example 1.0 goes to 1.5.
        dblMagnification = dblMagnification + 0.5
        CFviImageView1.Display.Magnification = dblMagnification
        CFviImageView1.Refresh()
    End Sub

    Private Sub ButtonMinus_Click(sender As Object, e As EventArgs) Handles ButtonMinus.Click
        Dim dblMagnification As Double

        dblMagnification = CFviImageView1.Display.Magnification
        dblMagnification = dblMagnification - 0.5
        ' The floor is 0.1: from 1.0 the steps are 0.5, then 0.0, which is clamped to 0.1, and
        ' from 0.1 the result of -0.4 is clamped back to 0.1.
        If (dblMagnification <= 0) Then
            dblMagnification = 0.1
        End If
        CFviImageView1.Display.Magnification = dblMagnification
        CFviImageView1.Refresh()
    End Sub

    Private Sub CheckBoxAScope_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAscope.CheckedChanged
        ' Both Checked and Indeterminate turn the overlay on.
        If (CheckBoxAscope.CheckState <> CheckState.Unchecked) Then
            ' Enable and Active are always set together, so the A-scope overlay is either fully on
            ' or fully off.
            CFviImageView1.Display.OverlayAscope.Enable = True
            CFviImageView1.Display.OverlayAscope.Active = True
        Else
            CFviImageView1.Display.OverlayAscope.Enable = False
            CFviImageView1.Display.OverlayAscope.Active = False
        End If
        CFviImageView1.Refresh()
    End Sub

End Class

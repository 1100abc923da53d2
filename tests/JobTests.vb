Imports Xunit

' One test a job of the program, then the branches those jobs rest on.
Public Class JobTests

    ' A new path in the temporary folder, ending in ext.
    Private Shared Function TempPath(ext As String) As String
        ' A new GUID in the 32-digit "N" form keeps each path unique between runs. With an empty
        ' ext, the path serves as a new folder name.
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
    End Function

    Private Shared Function TempIni(ParamArray lines As String()) As String
        Dim path = TempPath(".ini")
        ' Writes Name=Value lines that the device stub's LoadIniFile reads.
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub LicenceCancelClosesBeforeTheDeviceOpens()
        ' The setup runs before the answering timer starts, so the first licence dialog is already
        ' declined. SettingsShown staying 0 shows the settings dialog was never answered, and
        ' Closed also requires the device to be closed.
        Using s = Session.Start(Sub(x) x.AcceptLicence = False)
            Assert.True(s.Closed())
            Assert.Equal(0, s.SettingsShown)
        End Using
    End Sub

    <Fact>
    Public Sub SampleFilePickedWithBrowseOpensChannelAndFillsControls()
        ' With Browse, the settings path is cleared and 参照 is clicked, the open-file dialog gets
        ' IniPath, and only then is OK pressed with channel 2 checked.
        Using s = Session.Start(Sub(x)
                                    x.Browse = True
                                    x.Channel = 2
                                End Sub)
            Assert.Equal(2, s.Video.Channel)
            Assert.Equal({640, 480}, {s.Image.Width, s.Image.Height})
            ' These are the values the sample settings file is expected to give the controls:
            ' trigger 1, offset 10, exposure 1200, threshold 100 and gray mode.
            Assert.Equal(1, s.Form.ComboBoxTrigger.SelectedIndex)
            Assert.Equal({10D, 1200D, 100D}, {s.Form.NumericUpDownOffset.Value, s.Form.NumericUpDownExposure.Value, s.Form.NumericUpDownThreshold.Value})
            Assert.Equal(0, s.Form.ComboBoxBinarizeMode.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyPathClosesTheProgram()
        Using s = Session.Start(Sub(x) x.IniPath = "")
            Assert.True(s.Closed())
        End Using
    End Sub

    <Fact>
    Public Sub SettingsFileThatCannotBeLoadedShowsItsErrorCode()
        ' The stub allows Offset only from -128 to 127, so 200 makes LoadIniFile fail with
        ' FileError. The single message must show the code the device kept.
        Using s = Session.Start(Sub(x) x.IniPath = TempIni("Offset=200"))
            Assert.Equal({"ErrorCode : " & s.Video.ErrorCode}, s.Messages)
            Assert.NotEqual(0, s.Video.ErrorCode)
        End Using
    End Sub

    <Fact>
    Public Sub GrabOneShowsAFrameAndItsTime()
        Using s = Session.Start()
            ' With the sample gain and offset, a stub frame is never all zero, so a positive mean
            ' shows pixels were written. The view must hold the same image object.
            Assert.True(s.GrabMean() > 0)
            Assert.Same(s.Image, s.Form.CFviImageView1.Image)
            Assert.True(Double.Parse(s.Form.TextBoxTime.Text, Globalization.CultureInfo.InvariantCulture) > 0)
        End Using
    End Sub

    <Fact>
    Public Sub GrabContinueRunsUntilStopped()
        Using s = Session.Start()
            s.Form.ButtonGrabContinue.PerformClick()
            Assert.Equal("Stop", s.Form.ButtonGrabContinue.Text)
            Assert.False(s.Form.ButtonGrabOne.Enabled)
            Dim first = s.Image.Pixels.ToArray()
            ' Each stub frame moves the stripes by 8 levels, so consecutive frames differ. Pump
            ' waits up to its 10-second default for that change.
            s.Pump(Function() Not s.Image.Pixels.SequenceEqual(first))
            Assert.NotEqual(first, s.Image.Pixels)
            s.Form.ButtonGrabContinue.PerformClick()
            Assert.Equal("Grab Continue", s.Form.ButtonGrabContinue.Text)
            Assert.True(s.Form.ButtonGrabOne.Enabled)
            Dim last = s.Image.Pixels.ToArray()
            ' After Stop, 0.4 seconds of pumping must bring no new frame.
            s.Pump(Function() False, 0.4)
            Assert.Equal(last, s.Image.Pixels)
        End Using
    End Sub

    <Fact>
    Public Sub TriggerModeIsWrittenToTheDevice()
        Using s = Session.Start()
            s.Form.ComboBoxTrigger.SelectedIndex = 2
            ' The stub grabs at once in every trigger mode, so only the stored value can be
            ' checked.
            Assert.Equal(2UI, s.Video.Trigger)
        End Using
    End Sub

    <Fact>
    Public Sub VideoOffsetBrightensTheNextFrame()
        Using s = Session.Start()
            Dim before = s.GrabMean()
            ' With the sample gain 1.2 and offset 10, a scene value of 100 gives 120 + 10 = 130.
            ' Offset 100 gives 220, clipped at 255, so the mean rises far more than 30.
            s.Form.NumericUpDownOffset.Value = 100
            Assert.Equal(100, s.Video.VideoOffset)
            Assert.True(s.GrabMean() > before + 30)
        End Using
    End Sub

    <Fact>
    Public Sub VideoExposureBrightensTheNextFrame()
        Using s = Session.Start()
            Dim before = s.GrabMean()
            ' Exposure 3000 makes the stub's gain 3. Scene 100 gives 300 + 10, clipped to 255, and
            ' every scene from 82 up saturates.
            s.Form.NumericUpDownExposure.Value = 3000
            Assert.Equal(3000UI, s.Video.ExposureTime)
            Assert.True(s.GrabMean() > before + 30)
        End Using
    End Sub

    <Fact>
    Public Sub BinarizeModeTurnsTheImageBinaryAndBack()
        Using s = Session.Start()
            ' GrabImageSync fails when the image's kind differs from the device's mode, so
            ' Image.Binary being True after the grab shows the image was remade for the new mode.
            ' Threshold 100 leaves both 0 and 1 in a stripe frame.
            s.Form.ComboBoxBinarizeMode.SelectedIndex = 1
            s.GrabMean()
            Assert.Equal(1UI, s.Video.Binarize.Mode)
            Assert.True(s.Image.Binary)
            Assert.Equal({0, 1}, s.Image.Pixels.Distinct().OrderBy(Function(p) p).Select(Function(p) CInt(p)))
            s.Form.ComboBoxBinarizeMode.SelectedIndex = 0
            s.GrabMean()
            Assert.False(s.Image.Binary)
            Assert.True(s.Image.Pixels.Max() > 1)
        End Using
    End Sub

    <Fact>
    Public Sub ThresholdMovesTheBinaryBoundary()
        Using s = Session.Start()
            s.Form.ComboBoxBinarizeMode.SelectedIndex = 1
            ' In binary mode the mean is the share of 1 pixels. With gain 1.2 and offset 10,
            ' threshold 50 is reached from scene 33 (about 87%) and threshold 200 from scene 158
            ' (about 38%), a drop near 0.49.
            s.Form.NumericUpDownThreshold.Value = 50
            Dim low = s.GrabMean()
            s.Form.NumericUpDownThreshold.Value = 200
            Assert.Equal(200UI, s.Video.Binarize.Threshold)
            Assert.Equal(1UI, s.Video.Binarize.Mode)
            Assert.True(s.GrabMean() < low - 0.3)
        End Using
    End Sub

    <Fact>
    Public Sub ReLoadDuringFreeRunStopsItAndReopensWithTheNewFile()
        Using s = Session.Start()
            s.Form.ButtonGrabContinue.PerformClick()
            s.IniPath = TempIni("Width=320", "Height=240", "Trigger=2", "Offset=-20", "BinarizeMode=1", "Threshold=60")
            ' Channel 3 reaches the stub only through Open, so this shows the device was reopened.
            ' The controls must then show the new file's values.
            s.Channel = 3
            s.Form.ButtonReLoadIni.PerformClick()
            Assert.Equal({"Grab Continue", "True"}, {s.Form.ButtonGrabContinue.Text, s.Form.ButtonGrabOne.Enabled.ToString()})
            Assert.Equal(3, s.Video.Channel)
            Assert.Equal({320, 240}, {s.Image.Width, s.Image.Height})
            Assert.True(s.Image.Binary)
            Assert.Equal({2, 1}, {s.Form.ComboBoxTrigger.SelectedIndex, s.Form.ComboBoxBinarizeMode.SelectedIndex})
            Assert.Equal({-20D, 60D}, {s.Form.NumericUpDownOffset.Value, s.Form.NumericUpDownThreshold.Value})
        End Using
    End Sub

    <Fact>
    Public Sub ReLoadCancelledClosesTheProgram()
        Using s = Session.Start()
            ' Closing the settings dialog instead of answering it is expected to end the program
            ' with the device closed.
            s.CloseSettings = True
            s.Form.ButtonReLoadIni.PerformClick()
            Assert.True(s.Closed())
        End Using
    End Sub

    <Fact>
    Public Sub SaveImageWritesEachFormat()
        Using s = Session.Start()
            s.GrabMean()
            Dim folder = IO.Directory.CreateDirectory(TempPath("")).FullName
            For Each ext In {".bmp", ".dib", ".png", ".jpg", ".jpeg", ".tif", ".tiff"}
                s.SaveAs.Enqueue(IO.Path.Combine(folder, "x" & ext))
                s.Form.ButtonSaveImage.PerformClick()
                ' Every file must open at 640 by 480. ToBitmap writes the gray value to all three
                ' channels and PNG is lossless, so its green at (7, 5) must equal the pixel; the
                ' lossy JPEG is checked for size only.
                Using picture As New Bitmap(IO.Path.Combine(folder, "x" & ext))
                    Assert.Equal(New Size(640, 480), picture.Size)
                    If ext = ".png" Then Assert.Equal(s.Image.Pixels(5 * 640 + 7), picture.GetPixel(7, 5).G)
                End Using
            Next
            s.SaveAs.Enqueue(IO.Path.Combine(folder, "x.raw"))
            s.Form.ButtonSaveImage.PerformClick()
            ' .raw holds just the pixel bytes. No message may have appeared for any format.
            Assert.Equal(s.Image.Pixels, IO.File.ReadAllBytes(IO.Path.Combine(folder, "x.raw")))
            Assert.Empty(s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BinaryImageToJpegAdvisesRaw()
        Using s = Session.Start()
            s.Form.ComboBoxBinarizeMode.SelectedIndex = 1
            s.GrabMean()
            s.SaveAs.Enqueue(TempPath(".jpg"))
            s.Form.ButtonSaveImage.PerformClick()
            ' The stub refuses JPEG for a binary image with code 21; the message must give it and
            ' advise the Raw form.
            Assert.Contains("code=21", s.Messages.Single())
            Assert.Contains("Raw 形式で保存してください。", s.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub DisplaySizeButtons()
        Using s = Session.Start()
            Dim display = s.Form.CFviImageView1.Display
            s.Form.ButtonFit.PerformClick()
            Dim view = s.Form.CFviImageView1.ClientSize
            ' Fit must give the ratio that fits 640 by 480 into the view. Then plus adds 0.5, and
            ' minus takes 0.5 off but stops at 0.1: 1.5, 1.0, 0.5, 0.1, 0.1.
            Assert.Equal(Math.Min(view.Width / 640, view.Height / 480), display.Magnification, 3)
            s.Form.ButtonMag1.PerformClick()
            Assert.Equal(1.0, display.Magnification)
            s.Form.ButtonPlus.PerformClick()
            Assert.Equal(1.5, display.Magnification)
            For Each expected In {1.0, 0.5, 0.1, 0.1}
                s.Form.ButtonMinus.PerformClick()
                Assert.Equal(expected, display.Magnification, 6)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AscopeCheckBoxTurnsTheOverlayOnAndOff()
        Using s = Session.Start()
            Dim ascope = s.Form.CFviImageView1.Display.OverlayAscope
            ' The stub view draws the A-scope only when both Enable and Active are set.
            s.Form.CheckBoxAscope.Checked = True
            Assert.True(ascope.Enable AndAlso ascope.Active)
            s.Form.CheckBoxAscope.Checked = False
            Assert.False(ascope.Enable OrElse ascope.Active)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceErrorInFreeRunShowsItsCodeAndStopsFreeRun()
        Using s = Session.Start()
            ' A 1 by 1 image no longer matches the device's size, so the first grab in free run
            ' throws ImageMismatch. The code must be shown once and free run stopped.
            s.Image.Allocate(1, 1, False)
            s.Form.ButtonGrabContinue.PerformClick()
            s.Pump(Function() s.Messages.Count > 0)
            Assert.Equal({"ErrorCode : " & s.Video.ErrorCode}, s.Messages)
            Assert.NotEqual(0, s.Video.ErrorCode)
            Assert.Equal({"Grab Continue", "True"}, {s.Form.ButtonGrabContinue.Text, s.Form.ButtonGrabOne.Enabled.ToString()})
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesTheDevice()
        Using s = Session.Start()
            Assert.True(s.Video.IsOpen)
            ' Closing the window directly must dispose the form and leave the device closed.
            s.Form.Close()
            Assert.True(s.Closed())
        End Using
    End Sub
End Class

' Stand-in for the FV-GP440 capture board (see the README): one board with channels 0-3, its
' settings file, its settings with their ranges, and frames made up from those settings. No trigger
' signal is wired, so every trigger mode grabs at once.
Namespace FVIL.Video

    Public Class CFviVideoBinarize
        ' 0 gray, 1 binary.
        Public Mode As UInteger
        Public Threshold As UInteger
    End Class

    Public Class CFviVideoGP440
        ' The settings by the names of the settings file, with the range of each.
        Private Shared ReadOnly Limits As New Dictionary(Of String, Long())(StringComparer.OrdinalIgnoreCase) From {
            {"Width", {1, 4096}}, {"Height", {1, 4096}}, {"Trigger", {0, 2}}, {"Offset", {-128, 127}},
            {"Exposure", {1, 3276799}}, {"BinarizeMode", {0, 1}}, {"Threshold", {0, 255}}}
        Private Shared ReadOnly Defaults As New Dictionary(Of String, Long) From {
            {"Width", 640}, {"Height", 480}, {"Trigger", 0}, {"Offset", 0},
            {"Exposure", 1000}, {"BinarizeMode", 0}, {"Threshold", 128}}

        Private m_settings As Dictionary(Of String, Long)
        Private m_errorCode As Integer
        Private m_frame As Integer
        Friend Channel As Integer

        Public ReadOnly Property ErrorCode As Integer
            Get
                Return m_errorCode
            End Get
        End Property

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return m_settings IsNot Nothing
            End Get
        End Property

        Public Sub Open(board As Integer, channelNo As Integer)
            m_errorCode = 0
            If board < -1 OrElse board > 0 OrElse channelNo < 0 OrElse channelNo > 3 Then Fail(ErrorCodes.InvalidChannel, "Open")
            Channel = channelNo
            m_settings = New Dictionary(Of String, Long)(Defaults, StringComparer.OrdinalIgnoreCase)
        End Sub

        Public Sub Close()
            Begin("Close")
            m_settings = Nothing
        End Sub

        ' Reads Name=Value lines; [section] lines and lines starting with ; are passed over, and a
        ' name not given keeps its value. Nothing changes when the file fails.
        Public Sub LoadIniFile(path As String)
            Begin("LoadIniFile")
            Dim lines As String() = Nothing
            Try
                lines = IO.File.ReadAllLines(path)
            Catch ex As Exception
                Fail(ErrorCodes.FileError, "LoadIniFile")
            End Try
            Dim loaded As New Dictionary(Of String, Long)(m_settings, StringComparer.OrdinalIgnoreCase)
            For Each line In lines
                Dim pair = line.Split(New Char() {"="c}, 2)
                Dim name = pair(0).Trim()
                Dim value As Long
                If Not Limits.ContainsKey(name) OrElse pair.Length < 2 Then Continue For
                If Not Long.TryParse(pair(1).Trim(), value) OrElse Not InRange(name, value) Then Fail(ErrorCodes.FileError, "LoadIniFile")
                loaded(name) = value
            Next
            m_settings = loaded
        End Sub

        Public Property Trigger As UInteger
            Get
                Return GetSetting("Trigger", "Trigger")
            End Get
            Set(value As UInteger)
                SetSetting("Trigger", value, "Trigger")
            End Set
        End Property

        Public Property VideoOffset As Integer
            Get
                Return GetSetting("Offset", "VideoOffset")
            End Get
            Set(value As Integer)
                SetSetting("Offset", value, "VideoOffset")
            End Set
        End Property

        Public Property ExposureTime As UInteger
            Get
                Return GetSetting("Exposure", "ExposureTime")
            End Get
            Set(value As UInteger)
                SetSetting("Exposure", value, "ExposureTime")
            End Set
        End Property

        ' Hands out a copy: changing it changes nothing until it is assigned back.
        Public Property Binarize As CFviVideoBinarize
            Get
                Begin("Binarize")
                Return New CFviVideoBinarize With {.Mode = m_settings("BinarizeMode"), .Threshold = m_settings("Threshold")}
            End Get
            Set(value As CFviVideoBinarize)
                Begin("Binarize")
                If Not InRange("BinarizeMode", value.Mode) OrElse Not InRange("Threshold", value.Threshold) Then Fail(ErrorCodes.InvalidParameter, "Binarize")
                m_settings("BinarizeMode") = value.Mode
                m_settings("Threshold") = value.Threshold
            End Set
        End Property

        ' Makes the image the size and kind that the device now delivers.
        Public Sub ChangeImageSize(image As Data.CFviImage)
            Begin("ChangeImageSize")
            image.Allocate(m_settings("Width"), m_settings("Height"), m_settings("BinarizeMode") = 1)
        End Sub

        ' Fills the image with a new frame: diagonal stripes that move from one frame to the next,
        ' each value times ExposureTime/1000 plus VideoOffset, clipped to 0-255; in binary mode 1
        ' where that value reaches Threshold, else 0.
        Public Sub GrabImageSync(image As Data.CFviImage)
            Begin("GrabImageSync")
            Dim width = m_settings("Width"), height = m_settings("Height")
            Dim binary = m_settings("BinarizeMode") = 1
            If image Is Nothing OrElse image.Width <> width OrElse image.Height <> height OrElse image.Binary <> binary Then Fail(ErrorCodes.ImageMismatch, "GrabImageSync")
            m_frame += 1
            Dim gain = m_settings("Exposure") / 1000, offset = m_settings("Offset"), threshold = m_settings("Threshold")
            For y = 0 To height - 1
                For x = 0 To width - 1
                    Dim scene = (x + y + m_frame * 8 + Channel * 64) Mod 256
                    Dim value = Math.Min(255, Math.Max(0, Math.Round(scene * gain) + offset))
                    image.Pixels(y * width + x) = If(binary, If(value >= threshold, 1, 0), value)
                Next
            Next
        End Sub

        ' Starts a call: clears the error code, and fails when the device is not open.
        Private Sub Begin(func As String)
            m_errorCode = 0
            If m_settings Is Nothing Then Fail(ErrorCodes.DeviceNotOpen, func)
        End Sub

        Private Sub Fail(code As ErrorCodes, func As String)
            m_errorCode = code
            Throw New CFviException(code, func)
        End Sub

        Private Shared Function InRange(name As String, value As Long) As Boolean
            Return value >= Limits(name)(0) AndAlso value <= Limits(name)(1)
        End Function

        Private Function GetSetting(name As String, func As String) As Long
            Begin(func)
            Return m_settings(name)
        End Function

        Private Sub SetSetting(name As String, value As Long, func As String)
            Begin(func)
            If Not InRange(name, value) Then Fail(ErrorCodes.InvalidParameter, func)
            m_settings(name) = value
        End Sub
    End Class

End Namespace

' Stand-in for the FVIL image library (see the README): its set-up call, its exception, its time
' counter and the error codes of this stand-in.
Namespace FVIL

    Public Class _SetUp
        ' The library's set-up call. The stand-in holds no licence: there is nothing to set up.
        Public Shared Sub InitVisionLibrary()
        End Sub
    End Class

    ' The stand-in's own error codes, the only place they are named.
    Friend Enum ErrorCodes
        None = 0
        InvalidParameter = 2
        DeviceNotOpen = 3
        InvalidChannel = 4
        FileError = 5
        ImageMismatch = 6
        UnsupportedFormat = 7
        UnsupportedImage = 21
    End Enum

    Public Class CFviException
        Inherits Exception

        Public ReadOnly Property ErrorCode As Integer
        ' The name of the call that failed.
        Public ReadOnly Property [Function] As String

        Friend Sub New(code As ErrorCodes, func As String)
            MyBase.New(func & " failed: ErrorCode " & CInt(code))
            ErrorCode = code
            [Function] = func
        End Sub
    End Class

    Public Class CFviTimeCounter
        Private ReadOnly m_watch As New Stopwatch

        Public Sub Start()
            m_watch.Restart()
        End Sub

        Public Sub [Stop]()
            m_watch.Stop()
        End Sub

        ' The time between Start and Stop: in milliseconds when True, else in seconds.
        Public Function GetTime(milliseconds As Boolean) As Double
            Return If(milliseconds, m_watch.Elapsed.TotalMilliseconds, m_watch.Elapsed.TotalSeconds)
        End Function
    End Class

    Public Enum AllocateOption
        None
    End Enum

    Public Enum PixelMode
        None
    End Enum

End Namespace

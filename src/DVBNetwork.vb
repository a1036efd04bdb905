''' <summary>The stream_type values (ISO/IEC 13818-1) that a ghost stream can be given.</summary>
Public Class DVBNetwork

    Public Enum DVBStreamType As Byte
        MPEG1Video = &H1
        MPEG2Video = &H2
        MPEG1Audio = &H3
        MPEG2Audio = &H4
        AVCVideo = &H1B
    End Enum

End Class

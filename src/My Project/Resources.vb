Namespace My.Resources
    ''' <summary>
    ''' The program's resources: the files under Resources\ and bandplan_r1.xml, embedded in the program.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Reads the embedded resource by its manifest name into a new byte array on every call, so
        ''' each property get below gets its own copy. The name must match exactly, since
        ''' GetManifestResourceStream gives Nothing for a name that is not embedded.
        ''' </summary>
        Private Function hamta(ByVal namn As String) As Byte()
            Using s As IO.Stream = GetType(Resources).Assembly.GetManifestResourceStream(namn), m As New IO.MemoryStream
                s.CopyTo(m)
                Return m.ToArray()
            End Using
        End Function

        Friend ReadOnly Property bandplan As String
            Get
                ' The XML bytes are decoded as UTF-8, and GetString keeps any byte-order mark as a
                ' leading character of the text.
                Return Text.Encoding.UTF8.GetString(hamta("bandplan_r1.xml"))
            End Get
        End Property
        ''' <summary>
        ''' Each get wraps a fresh copy in a new MemoryStream at position 0, so a caller can play
        ''' and dispose it without affecting later gets.
        ''' </summary>
        Friend ReadOnly Property ding As IO.Stream
            Get
                Return New IO.MemoryStream(hamta("ding.wav"))
            End Get
        End Property
        Friend ReadOnly Property amb As IO.Stream
            Get
                Return New IO.MemoryStream(hamta("amb.wav"))
            End Get
        End Property
        Friend ReadOnly Property stort As IO.Stream
            Get
                Return New IO.MemoryStream(hamta("stort.wav"))
            End Get
        End Property
        Friend ReadOnly Property Air_Horn_com As IO.Stream
            Get
                Return New IO.MemoryStream(hamta("Air_Horn_com.wav"))
            End Get
        End Property
        ''' <summary>
        ''' Gives the raw PDF bytes, and the caller decides where to write or open them.
        ''' </summary>
        Friend ReadOnly Property VUSHF As Byte()
            Get
                Return hamta("VUSHF.pdf")
            End Get
        End Property
        Friend ReadOnly Property IARU_reg_1_HF_Bandplan As Byte()
            Get
                Return hamta("IARU_reg_1_HF_Bandplan.pdf")
            End Get
        End Property
    End Module
End Namespace

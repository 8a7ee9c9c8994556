' Stand-in for a DX-cluster node, for running Clusterm without a real cluster.
' A TCP server on 127.0.0.1 (port from the first argument, 7300 by default; further arguments
' CALL=PASSWORD give a call a password). It logs users in and passes DX spots, announcements,
' talk, chat groups, WWV, mail notices and registrations between the connected clients.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Each accepted connection runs Serve on its own background thread, and every command reaches
''' Command once the login is done. The client list, spots, locators, registrations and pending mail
''' are shared by all threads and changed only under lockObj. Everyone copies the client list so
''' that lines are sent outside that lock. Write locks on the single client, so lines sent to one
''' client from several threads do not interleave.
''' </summary>
Module Node

    Class Client
        Public Tcp As TcpClient
        Public Stream As NetworkStream
        Public CallSign As String = ""
        Public Ve7cc As Boolean
        Public LoginNotices As Boolean
        Public Groups As New List(Of String)
    End Class

    Class Spot
        Public Freq As String
        Public DxCall As String
        Public Comment As String
        Public Spotter As String
        Public Locator As String
        Public Time As DateTime
    End Class

    ReadOnly inv As CultureInfo = CultureInfo.InvariantCulture
    ReadOnly lockObj As New Object
    ReadOnly clients As New List(Of Client)
    ReadOnly spots As New List(Of Spot)                 ' newest first, at most 10
    ReadOnly passwords As New Dictionary(Of String, String)
    ReadOnly locators As New Dictionary(Of String, String)
    ReadOnly registered As New List(Of String)
    ReadOnly pendingMail As New List(Of String)

    Sub Main(args As String())
        Dim port As Integer = 7300
        If args.Length > 0 Then port = CInt(args(0))
        For i As Integer = 1 To args.Length - 1
            Dim p As Integer = args(i).IndexOf("="c)
            If p > 0 Then passwords(args(i).Substring(0, p).ToUpperInvariant()) = args(i).Substring(p + 1)
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Listening on 127.0.0.1:" & port)
        Do
            Dim t As New Thread(AddressOf Serve)
            t.IsBackground = True
            t.Start(listener.AcceptTcpClient())
        Loop
    End Sub

    Sub Serve(o As Object)
        Dim c As New Client
        c.Tcp = DirectCast(o, TcpClient)
        c.Stream = c.Tcp.GetStream()
        Dim reader As New StreamReader(c.Stream, Encoding.Default)
        Try
            Dim callSign As String = ""
            Do While callSign = ""
                Write(c, "login: ")
                Dim s As String = reader.ReadLine()
                If s Is Nothing Then Return
                callSign = s.Trim().ToUpperInvariant()
            Loop
            If passwords.ContainsKey(callSign) Then
                Write(c, "password: ")
                Dim s As String = reader.ReadLine()
                If s Is Nothing OrElse s.Trim() <> passwords(callSign) Then
                    Write(c, "Wrong password" & vbCrLf)
                    Return
                End If
            End If
            c.CallSign = callSign
            Console.WriteLine(callSign & " logged in")
            SendLine(c, "Hello " & callSign & ", welcome to the stand-in DX-cluster node")
            Dim hasMail As Boolean
            SyncLock lockObj
                clients.Add(c)
                hasMail = pendingMail.Remove(callSign)
            End SyncLock
            If hasMail Then SendLine(c, "New mail has arrived for you")
            For Each k As Client In Everyone()
                If k IsNot c AndAlso k.LoginNotices Then SendLine(k, "User " & callSign & " has logged in")
            Next
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                line = line.Trim()
                If line <> "" Then
                    Console.WriteLine(callSign & ": " & line)
                    If Not Command(c, line) Then Exit Do
                End If
            Loop
        Catch ex As Exception
            Console.WriteLine("Connection error: " & ex.Message)
        Finally
            If c.CallSign <> "" Then
                SyncLock lockObj
                    clients.Remove(c)
                End SyncLock
                Console.WriteLine(c.CallSign & " logged out")
                For Each k As Client In Everyone()
                    If k.LoginNotices Then SendLine(k, "User " & c.CallSign & " has logged out")
                Next
            End If
            c.Tcp.Close()
        End Try
    End Sub

    ' Handles one command line. Returns False when the client is to be disconnected.
    Function Command(c As Client, line As String) As Boolean
        Dim rest As String = line
        Dim cmd As String = NextWord(rest).ToLowerInvariant()
        Select Case cmd
            Case "dx"
                Dim freqText As String = NextWord(rest)
                Dim dxCall As String = NextWord(rest).ToUpperInvariant()
                Dim freq As Double
                If dxCall = "" OrElse Not Double.TryParse(freqText, NumberStyles.Float, inv, freq) Then
                    SendLine(c, "Usage: DX <freq> <call> <comment>")
                    Return True
                End If
                Dim s As New Spot
                s.Freq = freq.ToString("0.0", inv)
                s.DxCall = dxCall
                s.Comment = rest
                s.Spotter = c.CallSign
                s.Time = DateTime.UtcNow
                SyncLock lockObj
                    If locators.ContainsKey(c.CallSign) Then s.Locator = locators(c.CallSign) Else s.Locator = ""
                    spots.Insert(0, s)
                    If spots.Count > 10 Then spots.RemoveAt(10)
                End SyncLock
                For Each k As Client In Everyone()
                    SendLine(k, SpotLine(k, s))
                Next
            Case "sh/dx", "show/dx"
                Dim latest As Spot()
                SyncLock lockObj
                    latest = spots.ToArray()
                End SyncLock
                For Each s As Spot In latest
                    SendLine(c, SpotLine(c, s))
                Next
            Case "announce"
                ToAll("To ALL de " & c.CallSign & ": " & rest)
            Case "talk"
                Dim target As String = NextWord(rest).ToUpperInvariant()
                If Not ToCall(target, target & " de " & c.CallSign & ": " & rest) Then
                    SendLine(c, "Sorry, " & target & " is not connected")
                End If
            Case "join", "leave"
                Dim group As String = NextWord(rest).ToUpperInvariant()
                SyncLock lockObj
                    c.Groups.Remove(group)
                    If cmd = "join" Then c.Groups.Add(group)
                End SyncLock
                If cmd = "join" Then SendLine(c, "Joined group " & group) Else SendLine(c, "Left group " & group)
            Case "chat"
                Dim group As String = NextWord(rest).ToUpperInvariant()
                Dim members As New List(Of Client)
                SyncLock lockObj
                    For Each k As Client In clients
                        If k.Groups.Contains(group) Then members.Add(k)
                    Next
                End SyncLock
                For Each k As Client In members
                    SendLine(k, group & " de " & c.CallSign & ": " & rest)
                Next
            Case "set/login", "unset/login"
                c.LoginNotices = (cmd = "set/login")
                SendLine(c, "Login and logout notices " & If(c.LoginNotices, "on", "off"))
            Case "wwv"
                ToAll("WWV de " & c.CallSign & ": " & rest)
            Case "sp"
                Dim target As String = NextWord(rest).ToUpperInvariant()
                If Not ToCall(target, "New mail has arrived for you") Then
                    SyncLock lockObj
                        If Not pendingMail.Contains(target) Then pendingMail.Add(target)
                    End SyncLock
                End If
                SendLine(c, "Message for " & target & " saved")
            Case "sh/register", "set/register", "unset/register"
                Dim target As String = NextWord(rest).ToUpperInvariant()
                If target = "" Then target = c.CallSign
                Dim isRegistered As Boolean
                SyncLock lockObj
                    If cmd = "set/register" AndAlso Not registered.Contains(target) Then registered.Add(target)
                    If cmd = "unset/register" Then registered.Remove(target)
                    isRegistered = registered.Contains(target)
                End SyncLock
                SendLine(c, target & If(isRegistered, " is registered", " is not registered"))
            Case "set/qra"
                Dim loc As String = NextWord(rest).ToUpperInvariant()
                SyncLock lockObj
                    locators(c.CallSign) = loc
                End SyncLock
                SendLine(c, "QRA locator set to " & loc)
            Case "set/ve7cc"
                c.Ve7cc = True
                SendLine(c, "Spots now in CC11 format")
            Case "set/nobeep"
                SendLine(c, "Beep off")
            Case "bye"
                SendLine(c, "73 de node")
                Return False
            Case Else
                SendLine(c, "Sorry, command not recognised: " & line)
        End Select
        Return True
    End Function

    ' The spot as this client gets it: a CC11 line after set/ve7cc, otherwise a "DX de" line
    ' in fixed columns (1-based): spotter at 7, frequency ending at 24, call at 27, comment at
    ' 40 (30 wide), time at 71, spotter's locator at 77.
    Function SpotLine(c As Client, s As Spot) As String
        Dim time As String = s.Time.ToString("HHmm", inv) & "Z"
        If c.Ve7cc Then
            Return "CC11^" & s.Freq & "^" & s.DxCall & "^" & s.Time.ToString("dd-MMM-yyyy", inv) & "^" &
                time & "^" & s.Comment & "^" & s.Spotter
        End If
        Dim line As String = "DX de " & s.Spotter & ":"
        line = Place(line, 25 - s.Freq.Length, s.Freq)
        line = Place(line, 27, s.DxCall)
        line = Place(line, 40, If(s.Comment.Length > 30, s.Comment.Substring(0, 30), s.Comment))
        line = Place(line, 71, time)
        If s.Locator <> "" Then line = Place(line, 77, s.Locator)
        Return line
    End Function

    ' Appends text so that it starts at column col (1-based), or after one space when the line
    ' already reaches that column.
    Function Place(line As String, col As Integer, text As String) As String
        If line.Length >= col - 1 Then Return line & " " & text
        Return line.PadRight(col - 1) & text
    End Function

    ' Takes the first word off rest and returns it; rest keeps the remainder, trimmed.
    Function NextWord(ByRef rest As String) As String
        rest = rest.Trim()
        Dim p As Integer = rest.IndexOf(" "c)
        Dim word As String
        If p < 0 Then
            word = rest
            rest = ""
        Else
            word = rest.Substring(0, p)
            rest = rest.Substring(p + 1).Trim()
        End If
        Return word
    End Function

    Function Everyone() As Client()
        SyncLock lockObj
            Return clients.ToArray()
        End SyncLock
    End Function

    Sub ToAll(line As String)
        For Each k As Client In Everyone()
            SendLine(k, line)
        Next
    End Sub

    ' Sends the line to every connection logged in as callSign. False when there is none.
    Function ToCall(callSign As String, line As String) As Boolean
        Dim found As Boolean
        For Each k As Client In Everyone()
            If k.CallSign = callSign Then
                SendLine(k, line)
                found = True
            End If
        Next
        Return found
    End Function

    Sub SendLine(c As Client, line As String)
        Write(c, line & vbCrLf)
    End Sub

    Sub Write(c As Client, text As String)
        Dim data As Byte() = Encoding.Default.GetBytes(text)
        Try
            SyncLock c
                c.Stream.Write(data, 0, data.Length)
            End SyncLock
        Catch
        End Try
    End Sub

End Module

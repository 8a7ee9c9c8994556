' Runs a line-based text client for a cluster server, with settings, a tabbed window and a command
' box. At load, lessetupp reads settings through lesdef and Form11, centres and maximizes the
' form, optionally connects, and picks the timers. connect opens a TcpClient to the host and port
' held in def(5) and def(6), then starts getMessage on its own thread. That thread appends
' incoming text to the shared inn and sets the shared serverStream that send writes to. Function
' keys switch tabs, and the command box sends a line on Enter and keeps a history recalled with
' the arrow keys.
Imports System.Globalization
Imports System.IO.Ports
Imports System.Media
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaced on every connect; getMessage keeps the instance it started with, so a thread left
    ''' on an old connection can tell it has been replaced.
    ''' </summary>
    Dim clientSocket As New System.Net.Sockets.TcpClient
    Public version As String = "                       Clusterm V 1.242 Av TELDAVEX  2025-06-02"
    ''' <summary>
    ''' Slots 1 to 22 are filled by leslankar; slot 0 and those above 22 stay Nothing.
    ''' </summary>
    Public lankar(50) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' F1 to F12 select tabs 0 to 11, and Ctrl+F1 and Ctrl+F2 select tabs 12 and 13. Returning True
    ''' keeps the key from reaching the focused control, while any other key goes to the base
    ''' handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                TabControl1.SelectedIndex = 0
                Return True
            Case Keys.F2
                TabControl1.SelectedIndex = 1
                Return True
            Case Keys.F3
                TabControl1.SelectedIndex = 2
                Return True
            Case Keys.F4
                TabControl1.SelectedIndex = 3
                Return True
            Case Keys.F5
                TabControl1.SelectedIndex = 4
                Return True
            Case Keys.F6
                TabControl1.SelectedIndex = 5
                Return True
            Case Keys.F7
                TabControl1.SelectedIndex = 6
                Return True
            Case Keys.F8
                TabControl1.SelectedIndex = 7
                Return True
            Case Keys.F9
                TabControl1.SelectedIndex = 8
                Return True
            Case Keys.F10
                TabControl1.SelectedIndex = 9
                Return True
            Case Keys.F11
                TabControl1.SelectedIndex = 10
                Return True
            Case Keys.F12
                TabControl1.SelectedIndex = 11
                Return True
            ' keyData carries the modifier bits, so Ctrl+F1 arrives as Keys.F1 Or Keys.Control and
            ' never matches the plain F1 case above.
            Case Keys.F1 Or Keys.Control
                TabControl1.SelectedIndex = 12
                Return True
            Case Keys.F2 Or Keys.Control
                TabControl1.SelectedIndex = 13
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        connect()
    End Sub
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles Me.Load
        lessetupp()
    End Sub
    ''' <summary>
    ''' The order matters: CheckForExistingInstance may change path1 before lesdef reads the ini
    ''' file from it. lesdef must fill def before connect uses def(5) and def(6). Because the whole
    ''' body sits in one empty Catch, a failure at any step silently skips all later steps.
    ''' </summary>
    Sub lessetupp()
        Try

            CheckForExistingInstance()
            chatgroup = "475"
            lesdef()

            ' The Double from / is rounded into the Integer property: with a working width of 1920
            ' and a form width of 800, Left becomes 560.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
            Form11.lesinstallningar()
            Form11.lesfilter()
            Form11.lescallfilter()
            Form11.lesgridfilter()
            Form11.lesloginscript()
            Form11.lescat()
            Form11.CommPortSetup()
            Form11.lesbandplan()
            Form11.lessmtp()
            Form11.lesft8frq()
            Form11.lesbandcallband()
            Form11.lescallband()
            ferger()
            lessmprefix()
            leslankar()
            lesfillankar()
            lesblockfilter()
            formupdate()

            ' Setting 1 decides whether to connect at startup; lesdef sets it to False when no
            ' host was configured.
            If installningardxcluster(1) = "True" Then
                connect()
                Me.Show()
            End If

            Me.WindowState = FormWindowState.Maximized

            ' Timer1 is started only when setting 10, which hides the window below, is off.
            If installningardxcluster(10) = False Then
                Timer1.Enabled = True
            End If

            ' The window is hidden once Load has returned; a Hide during Load does not last.
            If installningardxcluster(10) = "True" Then
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
            End If
            lesloginstat()
            ' Setting 19 chooses between Timer9 and Timer4. korloginscript reads the same setting
            ' to decide whether to send set/ve7cc.
            If installningardxcluster(19) = True Then
                Timer4.Enabled = False
                Timer9.Enabled = True
            Else
                Timer4.Enabled = True
                Timer9.Enabled = False
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Fills slots 1 to 22 with fixed addresses and then calls sparafillankar.
    ''' </summary>
    Sub leslankar()
        lankar(1) = "test.pdf"
        lankar(2) = "test.pdf"
        lankar(3) = "https://wsjt.sourceforge.io/"
        lankar(4) = "https://www.log4om.com/"
        lankar(5) = "https://ssa.se/"
        lankar(6) = "http://www.sgo.fi/Data/RealTime/meteorRadar.php"
        lankar(7) = "http://www.dxinfocentre.com/tropo_nwe.html"
        lankar(8) = "http://www.on4kst.org/chat/login.php?band=2"
        lankar(9) = "http://www.aurora-service.eu/aurora-forecast/"
        lankar(10) = "http://www.mmmonvhf.de/bcn.php"
        lankar(11) = "https://www.livecq.eu/default.asp"
        lankar(12) = "https://www.dxmaps.com/spots/mapg.php"
        lankar(13) = "http://www.dxcluster.org/main/usermanual_en.html"
        lankar(14) = "http://www.ng3k.com/Misc/adxo.html"
        lankar(15) = "https://contest.ssa.se/?calendar=true"
        lankar(16) = "http://www2.irf.se/Observatory/?link=Magnetometers"
        lankar(17) = "https://www.spaceweatherlive.com/"
        lankar(18) = "https://pskreporter.info/pskmap"
        lankar(19) = "https://www.wsprnet.org/drupal/wsprnet/map"
        lankar(20) = "https://clublog.org/expeditions.php"
        lankar(21) = "https://dxprogram.example/clusterm/"
        lankar(22) = "https://clublog.org/livestream"
        sparafillankar()
    End Sub
    ''' <summary>
    ''' Each call closes the previous client and builds a new one, using IPv6 when def(8) is True.
    ''' Val turns the port text into a number: "8000" gives 8000, while text that is not a number
    ''' gives 0, which makes Connect throw and shows the message box.
    ''' </summary>
    Sub connect()

        Try
            ' A connection that is still open is closed first, so its reader thread ends.
            If clientSocket IsNot Nothing Then clientSocket.Close()
            clientSocket = New System.Net.Sockets.TcpClient
            If def(8) = True Then
                clientSocket = New System.Net.Sockets.TcpClient(System.Net.Sockets.AddressFamily.InterNetworkV6)
            End If
            Dim server As String
            Dim porten As Integer

            server = def(5)
            porten = Val(def(6))
            clientSocket.Connect(server, porten)
            ' Reading happens on a separate thread so the form stays responsive while Read blocks.
            Dim t As New Threading.Thread(AddressOf getMessage)
            t.Start()

        Catch
            MsgBox("Fel connect")
        End Try

    End Sub
    ''' <summary>
    ''' Reads blocks of up to 65535 bytes, decodes each with Encoding.Default and appends it to inn.
    ''' </summary>
    Private Sub getMessage()
        ' The thread reads only the connection it was started for.
        Dim sock As System.Net.Sockets.TcpClient = clientSocket

        Try
            Dim i As Integer
            Dim bytesFrom(65534) As Byte
            Dim dataFromClient As String = Nothing

            For i = 1 To 2

                ' Setting i back to 1 on every pass keeps the loop reading until the stream
                ' throws, and the Catch then clears inn unless connect has replaced the connection.
                i = 1
                ' serverStream is shared with send, so outgoing lines use the stream of the
                ' connection this thread is reading.
                serverStream = sock.GetStream()

                If (sock.Connected) Then
                    Dim k As Integer = serverStream.Read(bytesFrom, 0, bytesFrom.Length)
                    dataFromClient = System.Text.Encoding.Default.GetString(bytesFrom, 0, k)
                    inn = inn + dataFromClient
                End If

            Next

            If inn <> "" Then
                filterinn()
            End If

        Catch
            ' A connection that connect has replaced leaves inn to the new one.
            If sock Is clientSocket Then inn = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' On Error Resume Next skips any failing statement and carries on looping, and filterinn runs
    ''' after every read instead of once at the end.
    ''' </summary>
    Private Sub getMessage2()

        On Error GoTo L0
        Dim i As Integer
        Dim bytesFrom(65535) As Byte
        Dim dataFromClient As String = Nothing

        For i = 1 To 2

            i = 1
            serverStream = clientSocket.GetStream()

            If (clientSocket.Connected) Then
                Dim k As Integer = serverStream.Read(bytesFrom, 0, bytesFrom.Length)
                dataFromClient = System.Text.Encoding.Default.GetString(bytesFrom, 0, k)

                inn = inn + dataFromClient

                filterinn()
            End If

        Next

        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' Any exception, such as inn being Nothing, is swallowed by the empty Catch.
    ''' </summary>
    Public Sub filterinn()
        Try
            Dim x As String

            x = inn.Replace(Asc(0), "")

        Catch

        End Try
    End Sub
    Private Sub msg()


    End Sub

    Sub korloginscript()
        Try

            Dim x As Integer
            For x = 1 To logonscriptnr
                If logonscript(x) <> "" Then
                    send(logonscript(x))
                End If
            Next

            If installningardxcluster(19) = True Then
                send("set/ve7cc")
            End If
        Catch

        End Try


    End Sub
    ''' <summary>
    ''' With the group set in lessetupp, the line sent is "chat 475 RC42".
    ''' </summary>
    Sub chattlogin()
        Try
            send("chat " & chatgroup & " RC42")
        Catch

        End Try

    End Sub

    Private Sub TextBox1_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick
        Form4.Show()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        ' Scrolls the grid so that its last row is the first one displayed.
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count() - 1
    End Sub

    ''' <summary>
    ''' sendtxtnr runs from 0 to 10; Up moves to older entries and Down to newer ones. For example,
    ''' after sending A and then B, one Up shows B and a second Up shows A.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                If sendtxtnr < 10 Then
                    sendtxtnr = sendtxtnr + 1
                    TextBox1.Text = sendtxt(sendtxtnr)
                End If
            Case Keys.Down
                If sendtxtnr > 0 Then
                    sendtxtnr = sendtxtnr - 1
                    TextBox1.Text = sendtxt(sendtxtnr)
                End If
            Case Else
        End Select
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try

            ' Enter always sends the text, even when it is empty, but only a non-empty line goes
            ' into the history.
            If e.KeyChar = ControlChars.Cr Then
                send(TextBox1.Text)
                If TextBox1.Text <> "" Then


                    Dim i As Integer
                    ' Shifts every entry down one slot, so the entry in slot 10 drops out and slot
                    ' 1 is free for the newest line.
                    For i = 10 To 1 Step -1
                         sendtxt(i) = sendtxt(i - 1)
                    Next

                    sendtxt(1) = TextBox1.Text
                    TextBox1.Text = ""
                    sendtxtnr = 0
                End If
            End If
        Catch

        End Try

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Fills slots 1 to 13 with the two-letter prefixes SA to SM in order.
    ''' </summary>
    Sub lessmprefix()
        smprefix(1) = "SA"
        smprefix(2) = "SB"
        smprefix(3) = "SC"
        smprefix(4) = "SD"
        smprefix(5) = "SE"
        smprefix(6) = "SF"
        smprefix(7) = "SG"
        smprefix(8) = "SH"
        smprefix(9) = "SI"
        smprefix(10) = "SJ"
        smprefix(11) = "SK"
        smprefix(12) = "SL"
        smprefix(13) = "SM"
    End Sub
    ''' <summary>
    ''' The process count includes this copy. With more than two copies running, the program ends
    ''' whatever button is pressed. With exactly two, OK lets this copy run from path2 and Cancel
    ''' ends it. A failed process query shows only a message.
    ''' </summary>
    Public Sub CheckForExistingInstance()
        Try
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 2 Then

                MsgBox("Programmmet körs redan med 2 applicationer", MsgBoxStyle.OkCancel)
                End
            End If
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                Dim ret As Integer
                ret = MsgBox("Programmmet körs redan Starta en till application 2", MsgBoxStyle.OkCancel)
                ' OK moves this second copy to path2 so it reads its own settings files.
                If ret = MsgBoxResult.Ok Then
                    path1 = path2
                Else
                    End
                End If
            Else
            End If
        Catch
            MsgBox("Programmet köres rendan med 2 services")
        End Try

    End Sub
    ''' <summary>
    ''' Reads keys 1 to 8 of the Settings section of contest475.ini into def. When def(1) is
    ''' "nouser", it switches to terminal mode and returns before any host default is applied.
    ''' </summary>
    Sub lesdef()
        Try
            Dim iniFile As IniFile = New IniFile(path1 + "contest475.ini")

            If My.Computer.FileSystem.FileExists(path1 + "contest475.ini") = True Then
                Dim i As Integer
                For i = 1 To 8
                    def(i) = iniFile.GetString("Settings", CStr(i), Nothing)
                Next
                If def(1) = "nouser" Then
                    terminalmode = 1
                    formupdate()
                    TextBox4.Enabled = False
                    Me.Show()
                    Exit Sub
                End If

            Else

            End If
            ' With no host set, because the file or its key is missing, it fills a default host
            ' and port 8000. It shows Form11 so the user can edit them and turns off settings 1
            ' and 5, so no connection is made at startup.
            If def(5) = "" Then
                installningardxcluster(1) = False
                installningardxcluster(5) = False
                def(5) = "cluster.dxnode.example"
                Form11.TextBox7.Text = def(5)
                def(6) = 8000
                Form11.TextBox8.Text = def(6)
                Form11.Show()
            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Adds CRLF and writes the line with the same encoding the reader uses. Failures, such as
    ''' there being no stream before the first connection, are swallowed, so the line is dropped
    ''' without notice.
    ''' </summary>
    Sub send(ut)
        Try
            Dim data1 As Byte() = System.Text.Encoding.Default.GetBytes(ut & vbCrLf)
            serverStream.Write(data1, 0, data1.Length)
            serverStream.Flush()

        Catch
        End Try
    End Sub
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
    ''' <summary>
    ''' lessnabbval runs again each time the form becomes active, not only at load.
    ''' </summary>
    Private Sub Form5_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            lessnabbval()

        Catch

        End Try
    End Sub


End Class

Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

' The program's windows and timers belong to one thread, so all tests run on one and the same thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    ''' <summary>
    ''' Work items for the UI thread: each Kor adds one, and the thread runs them in order, one at a
    ''' time.
    ''' </summary>
    Private ReadOnly jobb As New BlockingCollection(Of Action)
    ''' <summary>
    ''' Created by the first Kor and reused by every later test, so the forms and timers of all
    ''' tests live on the same thread.
    ''' </summary>
    Private trad As Thread

    ' Runs the test's body on the program's UI thread, in a new empty working folder.
    Public Sub Kor(kropp As Action)
        If trad Is Nothing Then
            trad = New Thread(Sub()
                                  ' GetConsumingEnumerable blocks while the queue is empty, so the
                                  ' thread waits for the next test and never ends; IsBackground
                                  ' lets the process exit anyway.
                                  For Each j As Action In jobb.GetConsumingEnumerable()
                                      j()
                                  Next
                              End Sub)
            trad.IsBackground = True
            ' Windows Forms and its modal dialogs need a single-threaded apartment, and the
            ' apartment must be set before Start.
            trad.SetApartmentState(ApartmentState.STA)
            trad.Start()
        End If
        Dim fel As Exception = Nothing
        ' The calling thread waits on klar while the body runs on trad, and fel carries any
        ' exception back across the threads.
        Dim klar As New ManualResetEventSlim
        jobb.Add(Sub()
                     Try
                         Nystart()
                         kropp()
                     Catch ex As Exception
                         fel = ex
                     End Try
                     ' Set after the Try, so a failing body also releases the waiting caller.
                     klar.Set()
                 End Sub)
        ' After 60 seconds the caller gives up, but the body keeps running on trad, and the next
        ' test's job queues behind it.
        If Not klar.Wait(60000) Then Throw New TimeoutException("testet blev inte klart")
        ' ExceptionDispatchInfo rethrows the body's exception with its original stack trace, so
        ' the test fails with the real assertion message.
        If fel IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(fel).Throw()
    End Sub

    ''' <summary>
    ''' Every Form5 that F5 has handed out since the last Nystart, kept so that Nystart can close
    ''' their sockets.
    ''' </summary>
    Private ReadOnly huvudfonster As New List(Of Form5)
    Public ReadOnly Property F5 As Form5
        Get
            ' My.Forms creates a new default Form5 on the first access after Nystart cleared it,
            ' and Contains stops the many F5 calls from adding the same form twice.
            If Not huvudfonster.Contains(Clusterm.My.MyProject.Forms.Form5) Then huvudfonster.Add(Clusterm.My.MyProject.Forms.Form5)
            Return Clusterm.My.MyProject.Forms.Form5
        End Get
    End Property

    Public ReadOnly Property F11 As Form11
        Get
            Return Clusterm.My.MyProject.Forms.Form11
        End Get
    End Property

    ' Closes all windows, resets the shared state and changes to an empty folder.
    Private Sub Nystart()
        ' Closes the previous test's connections so that their reader threads end before the next test starts.
        For Each gammal As Form5 In huvudfonster
            ' clientSocket is private, so it is read through reflection.
            CType(GetType(Form5).GetField("clientSocket", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(gammal), TcpClient).Close()
        Next
        huvudfonster.Clear()
        Thread.Sleep(100)
        ' Setting a My.Forms default instance to Nothing disposes it, and the next access builds a
        ' fresh form. Only writable properties of a Form type are touched.
        For Each p As PropertyInfo In GetType(Clusterm.My.MyProject.MyForms).GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then p.SetValue(Clusterm.My.MyProject.Forms, Nothing)
        Next
        ' Each public static field of Globala goes back to its default value. Arrays are cleared
        ' in place and keep their length, and constants are skipped because they cannot be set.
        ' Value types get a new default, and reference types, strings included, become Nothing.
        For Each f As FieldInfo In GetType(Globala).GetFields(BindingFlags.Static Or BindingFlags.Public)
            If f.FieldType.IsArray Then
                Array.Clear(CType(f.GetValue(Nothing), Array), 0, CType(f.GetValue(Nothing), Array).Length)
            ElseIf Not f.IsLiteral Then
                f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
            End If
        Next
        ' path1, path2 and startup are set after the reset, which has just cleared them.
        path1 = "c:\contest475\"
        path2 = "c:\contest475\app2\"
        startup = 1
        ' A fresh folder named by a GUID without hyphens keeps each test's files apart.
        Dim katalog As String = Path.Combine(Path.GetTempPath(), "clusterm-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(katalog)
        Directory.SetCurrentDirectory(katalog)
        ' Copies bandplan_r1.xml from the test output folder to path1, where Fil also writes the
        ' program's files.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bandplan_r1.xml"), path1 & "bandplan_r1.xml")
    End Sub

    ' Starts the program as the user does (Form5 opens and reads its files).
    Public Sub Starta()
        If Not File.Exists(path1 & "contest475.ini") Then Fil("contest475.ini", "[Settings]", "1=SM5TST", "5=127.0.0.1", "6=7300", "7=SM5TST")
        F5.Show()
    End Sub

    ' Starts the program, connects to the node and logs in.
    Public Sub Ansluten(nod As Nod)
        ' Unlike Starta, this always overwrites contest475.ini, so that key 6 carries the node's
        ' port.
        Fil("contest475.ini", "[Settings]", "1=SM5TST", "5=127.0.0.1", "6=" & nod.Port, "7=SM5TST")
        F5.Show()
        Klicka(F5.Button1)
        ' The prompt has no line end. The program must answer with the line SM5TST within five
        ' seconds, or the assertion fails.
        nod.Skicka("login: ")
        Assert.NotNull(nod.VantaRad(Function(r) r = "SM5TST"))
        ' Drains whatever else the program sent while logging in, so later VantaRad calls start
        ' from an empty queue.
        nod.Mottaget()
    End Sub

    ' Puts lines from the node in the program's input buffer and waits until Timer4 has handled them.
    Public Sub Rad(ParamArray rader() As String)
        For Each r As String In rader
            ' Each line gets its own CRLF and is fed alone, so the program handles the lines one
            ' by one.
            inn = inn & r & vbCrLf
            ' Fails the test if inn is not empty within five seconds. The Vanta that follows has a
            ' condition that is never true, so it just pumps messages for about 30 milliseconds
            ' more.
            Assert.True(Vanta(Function() inn = ""))
            Vanta(Function() False, 30)
        Next
    End Sub

    ' Writes one of the program's files (path1 & namn) in the working folder.
    Public Sub Fil(namn As String, ParamArray rader() As String)
        ' WriteAllLines replaces any existing file. A name with a folder, such as
        ' "Clustermail\call.txt", needs that folder to exist already.
        File.WriteAllLines(path1 & namn, rader)
    End Sub

    ' Lets the program's messages and timers run until the condition holds, at most ms milliseconds.
    Public Function Vanta(villkor As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            ' The program and the test share this thread, so DoEvents is what lets the program's
            ' pending messages and timers run while the test waits.
            Application.DoEvents()
            If villkor() Then Return True
            Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
        ' The condition is checked once more after the deadline, so a change during the last sleep
        ' still counts. With a condition that is always False, Vanta simply pumps for ms
        ' milliseconds and returns False.
        Return villkor()
    End Function

    ' A click, as the user's, also on a control whose tab is not shown.
    Public Sub Klicka(kontroll As Object)
        ' OnClick is protected and is called through reflection, so Click is raised even where
        ' PerformClick would do nothing because the control cannot be selected.
        kontroll.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(kontroll, {EventArgs.Empty})
    End Sub

    Public Sub Hoj(kontroll As Control, e As EventArgs, handelse As String)
        ' The On method is found by name and by the exact type of e: "DoubleClick" with
        ' EventArgs.Empty finds OnDoubleClick(EventArgs), and "KeyDown" with a KeyEventArgs finds
        ' OnKeyDown. A pair that matches no method makes GetMethod return Nothing, and the call
        ' then throws.
        kontroll.GetType().GetMethod("On" & handelse, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(kontroll, {e})
    End Sub

    ' Answers the next modal dialog (MsgBox or InputBox): writes the answer in its text box and
    ' presses OK. The dialog's text ends up in DialogText.
    Public DialogText As String
    ''' <summary>
    ''' Call it before the action that opens the dialog. The modal dialog blocks that action, and
    ''' this Windows Forms timer ticks inside the dialog's message loop on the same thread.
    ''' </summary>
    Public Sub SvaraDialog(Optional svar As String = Nothing)
        DialogText = Nothing
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied with ToList because answering the dialog
                               ' closes it while the loop is running.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal Then
                                       ' The timer stops at the first modal form, so each call
                                       ' answers exactly one dialog.
                                       t.Stop()
                                       DialogText = String.Join(" ", Alla(f).Select(Function(c) c.Text))
                                       If svar IsNot Nothing Then
                                           For Each tb As TextBox In Alla(f).OfType(Of TextBox)()
                                               tb.Text = svar
                                           Next
                                       End If
                                       ' The & is removed before comparing because it only marks
                                       ' the access key. A dialog without an OK button is closed
                                       ' instead.
                                       Dim ok As Button = Alla(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                                       If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Private Function Alla(c As Control) As IEnumerable(Of Control)
        ' Depth first: each control comes before its own children, so text boxes and buttons
        ' nested inside panels are found too.
        Return c.Controls.Cast(Of Control).SelectMany(Function(b) {b}.Concat(Alla(b)))
    End Function

    ' The terminal's lines, as DataGridView1 holds them.
    Public Function Terminalrader() As List(Of String)
        Return F5.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    ' A DX line in the node's columns: spotter from 7, frequency ending at 24, call from 27,
    ' comment from 40, time from 71 and locator from 77.
    Public Function Dxrad(spotter As String, frekvens As String, dxcall As String, kommentar As String, Optional loc As String = "") As String
        ' Mid writes into the 80 spaces without changing the length, so each field lands at a
        ' fixed column and anything past column 80 is cut off.
        Dim rad As String = Space(80)
        Mid(rad, 1) = "DX de " & spotter & ":"
        ' Right-aligns the frequency to end at column 24: "14025.0" has 7 characters, so it starts
        ' at 25 - 7 = 18 and fills columns 18 to 24.
        Mid(rad, 25 - Len(frekvens)) = frekvens
        Mid(rad, 27) = dxcall
        ' The length 30 cuts the comment to columns 40 to 69.
        Mid(rad, 40, 30) = kommentar
        Mid(rad, 71) = "1200Z"
        ' Every line gets the same time, 1200Z. An empty loc leaves the end blank, and RTrim then
        ' strips the trailing spaces.
        Mid(rad, 77) = loc
        Return RTrim(rad)
    End Function
End Module

' Plays the DX-cluster node: listens on 127.0.0.1 and collects the lines the program sends.
Public Class Nod
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system choose a free port, which is read back into Port once the listener
    ''' has started.
    ''' </summary>
    Private ReadOnly lyssnare As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' Lines from every connection go into this one queue.
    ''' </summary>
    Private ReadOnly rader As New BlockingCollection(Of String)
    ''' <summary>
    ''' Locked on every use, since the accept thread adds connections while test code reads them.
    ''' </summary>
    Private ReadOnly klienter As New List(Of TcpClient)
    Public ReadOnly Port As Integer

    Public Sub New()
        lyssnare.Start()
        Port = CType(lyssnare.LocalEndpoint, IPEndPoint).Port
        ' Accepts connections until Dispose stops the listener; AcceptTcpClient then throws and
        ' the empty Catch ends the loop. Each connection gets its own reader thread.
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim k As TcpClient = lyssnare.AcceptTcpClient()
                                        SyncLock klienter
                                            klienter.Add(k)
                                        End SyncLock
                                        Dim l As New Thread(Sub() Las(k))
                                        l.IsBackground = True
                                        l.Start()
                                    Loop
                                Catch
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Public ReadOnly Property Anslutningar As Integer
        Get
            SyncLock klienter
                Return klienter.Count
            End SyncLock
        End Get
    End Property

    ' Connections that the program has closed.
    Public Stangda As Integer

    Private Sub Las(k As TcpClient)
        Try
            ' Uses Encoding.Default, as Skicka does, so both directions use the same encoding.
            Dim r As New StreamReader(k.GetStream(), Text.Encoding.Default)
            Do
                Dim rad As String = r.ReadLine()
                If rad Is Nothing Then Exit Do
                rader.Add(rad)
            Loop
        Catch
        End Try
        ' Runs after an orderly close or a failed read alike. Interlocked is used because several
        ' reader threads may count at once.
        Interlocked.Increment(Stangda)
    End Sub

    ' Sends text to the most recently connected client.
    Public Sub Skicka(rad As String)
        ' Waits up to five seconds for a connection; if none has arrived, Last throws. The text is
        ' written as it is, with no line end added.
        Vanta(Function() Anslutningar > 0)
        Dim b As Byte() = Text.Encoding.Default.GetBytes(rad)
        SyncLock klienter
            klienter.Last().GetStream().Write(b, 0, b.Length)
        End SyncLock
    End Sub

    ' Waits (while the program works) for a line from the program that meets the condition.
    Public Function VantaRad(villkor As Func(Of String, Boolean), Optional ms As Integer = 5000) As String
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Dim rad As String = Nothing
        Do
            Application.DoEvents()
            ' Lines that fail the condition are taken and dropped. DoEvents keeps the program
            ' running so it can send, and Nothing is returned on timeout.
            If rader.TryTake(rad, 10) AndAlso villkor(rad) Then Return rad
        Loop While sw.ElapsedMilliseconds < ms
        Return Nothing
    End Function

    ' All lines received so far.
    Public Function Mottaget(Optional ms As Integer = 300) As List(Of String)
        ' Pumps messages for ms milliseconds so the program can finish sending, then takes
        ' whatever is queued without waiting.
        Vanta(Function() False, ms)
        Dim lista As New List(Of String)
        Dim rad As String = Nothing
        While rader.TryTake(rad)
            lista.Add(rad)
        End While
        Return lista
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener ends the accept thread, and closing each client ends its reader
        ' thread.
        lyssnare.Stop()
        SyncLock klienter
            For Each k As TcpClient In klienter
                k.Close()
            Next
        End SyncLock
    End Sub
End Class

' A small SMTP receiver on 127.0.0.1 that keeps every message (recipients and content).
Public Class SmtpMottagare
    Implements IDisposable
    Private ReadOnly lyssnare As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' One string per message: the RCPT TO lines followed by the DATA text.
    ''' </summary>
    Public ReadOnly Brev As New BlockingCollection(Of String)
    Public ReadOnly Port As Integer

    Public Sub New()
        lyssnare.Start()
        Port = CType(lyssnare.LocalEndpoint, IPEndPoint).Port
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim k As TcpClient = lyssnare.AcceptTcpClient()
                                        Dim l As New Thread(Sub() Samtal(k))
                                        l.IsBackground = True
                                        l.Start()
                                    Loop
                                Catch
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>
    ''' Acts as a minimal SMTP server: it greets with 220 and answers 354 to DATA, 221 to QUIT and
    ''' 250 to everything else.
    ''' </summary>
    Private Sub Samtal(k As TcpClient)
        Try
            Using k
                Dim s As NetworkStream = k.GetStream()
                Dim r As New StreamReader(s)
                Dim w As New StreamWriter(s) With {.NewLine = vbCrLf, .AutoFlush = True}
                Dim brevet As New Text.StringBuilder
                w.WriteLine("220 localhost")
                Do
                    Dim rad As String = r.ReadLine()
                    If rad Is Nothing Then Exit Do
                    Dim kommando As String = rad.ToUpperInvariant()
                    If kommando.StartsWith("DATA") Then
                        w.WriteLine("354 go")
                        rad = r.ReadLine()
                        ' The message ends at a line holding only a dot, or when the connection
                        ' closes.
                        While rad IsNot Nothing AndAlso rad <> "."
                            brevet.AppendLine(rad)
                            rad = r.ReadLine()
                        End While
                        Dim innehall As String = brevet.ToString()
                        ' kropp marks the first blank line, where the headers end. When the text
                        ' names base64 transfer encoding, everything after that line is decoded as
                        ' UTF-8 so tests can search the plain text; FromBase64String skips the
                        ' line breaks. Text that is not valid base64 throws, and the outer Catch
                        ' then drops the conversation without keeping the message.
                        Dim kropp As Integer = innehall.IndexOf(Environment.NewLine & Environment.NewLine)
                        If innehall.Contains("Content-Transfer-Encoding: base64") And kropp > 0 Then
                            innehall = innehall.Substring(0, kropp) & Environment.NewLine & Text.Encoding.UTF8.GetString(Convert.FromBase64String(innehall.Substring(kropp)))
                        End If
                        Brev.Add(innehall)
                        ' Cleared so that a second message on the same connection starts empty.
                        brevet.Clear()
                        w.WriteLine("250 ok")
                    ElseIf kommando.StartsWith("QUIT") Then
                        w.WriteLine("221 bye")
                        Exit Do
                    Else
                        ' RCPT TO lines are kept with the message so tests can find the recipient,
                        ' as the assertions on larm@test and dx@test do.
                        If kommando.StartsWith("RCPT TO") Then brevet.AppendLine(rad)
                        w.WriteLine("250 ok")
                    End If
                Loop
            End Using
        Catch
        End Try
    End Sub

    Public Function VantaBrev(Optional ms As Integer = 5000) As String
        Dim b As String = Nothing
        ' Pumps messages while polling, so the program can run and send; returns Nothing if no
        ' message arrives within ms.
        Vanta(Function() Brev.TryTake(b), ms)
        Return b
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the listener is stopped; conversations still open end when their connections close.
        lyssnare.Stop()
    End Sub
End Class

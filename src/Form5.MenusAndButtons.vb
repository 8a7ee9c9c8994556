' Handlers for one main window that polls a TCP connection, keeps a clock and an index colour up
' to date, sends quick commands, opens helper windows and links, and mails spot notices. Two
' timers move bytes waiting on clientSocket into the shared string inn. Several quick-command
' buttons pass their own caption to send, switch to the Terminal tab and scroll DataGridView1 to
' its last row. Menu items open entries of the lankar array with the shell's default handler, or
' write an embedded PDF to one of those paths first. sendmailport builds a mail from the smtp
' settings array and def(7).
Imports System.Drawing
Imports System
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Thread
Imports System.Net.Mail
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polls the socket for waiting bytes and appends them, decoded, to inn. On Error Resume Next
    ''' means any failure inside, such as a closed socket, moves on to the next statement and the
    ''' tick ends quietly.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error GoTo Err_Handler
        Dim returndata As String
        Dim buffSize As Int32
        Dim inStream(100024) As Byte
        Dim i As Integer
        ' The body runs once per tick. i starts at 1, the body sets it to 2, and Next then makes
        ' it 3, which ends the loop.
        For i = 1 To 2
            ' The stream is fetched again on each pass and stored in the shared serverStream
            ' field, so other code in the class that uses that field sees the same stream.
            serverStream = clientSocket.GetStream
            ' Read is called only when bytes are waiting, so a silent link does not block the
            ' window.
            Dim k As Integer = 0
            If clientSocket.Connected = True AndAlso clientSocket.Available > 0 Then
                buffSize = clientSocket.ReceiveBufferSize
                k = serverStream.Read(inStream, 0, buffSize)
            End If
            ' Encoding.Default is the system ANSI code page, so Swedish letters sent in that code
            ' page decode as letters. Only the bytes that Read returned are decoded.
            returndata = Encoding.Default.GetString(inStream, 0, k)
            ' When nothing was waiting, k stays 0 and GetString yields an empty string, so inn is
            ' unchanged. Nothing here clears inn, so it keeps growing across ticks.
            inn = inn & returndata
            i = i + 1
        Next
        Exit Sub
Err_Handler:
        Resume Next
    End Sub
    ''' <summary>
    ''' Reads from the socket in the same way as Timer5, but without an error handler and without
    ''' checking Connected. An exception from GetStream or Read therefore escapes the tick.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Dim returndata As String
        Dim buffSize As Int32
        ' infiniteCounter is reset to 1 on each tick, and the loop stops after it passes 2. Each
        ' tick therefore reads twice: the counter goes 1, then 2, then 3.
        infiniteCounter = 1

        Do
            serverStream = clientSocket.GetStream
            Dim inStream(100024) As Byte
            Dim k As Integer = 0
            If clientSocket.Available > 0 Then
                buffSize = clientSocket.ReceiveBufferSize
                k = serverStream.Read(inStream, 0, buffSize)
            End If
            ' Decoded with the ANSI code page, as in Timer5.
            returndata = Encoding.Default.GetString(inStream, 0, k)
            inn = inn & returndata
            infiniteCounter = infiniteCounter + 1

        Loop While infiniteCounter <= 2
        ' On every tick, once both reads are done, a message box shows the index of the selected
        ' tab.
        MsgBox(TabControl1.SelectedIndex)
    End Sub
    Private Sub Timer7_Tick(sender As Object, e As EventArgs)
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub DataGridView10_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView10.CellContentClick

    End Sub
    Private Sub Button17_Click_1(sender As Object, e As EventArgs) Handles Button17.Click
        Button17.Visible = False
    End Sub
    Private Sub TextBox5_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Button19_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub WebBrowser3_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)


    End Sub
    ''' <summary>
    ''' Starts navigation in Form15's browser, then maximises and shows that form. Navigation begins
    ''' before the form appears.
    ''' </summary>
    Private Sub Button18_Click_1(sender As Object, e As EventArgs)
        Dim url As String
        url = "http://www.dxmaps.com/spots/map.php?Frec=144&Map=EU"
        Form15.WebBrowser1.Navigate(New Uri(url))
        Form15.WebBrowser1.ScriptErrorsSuppressed = True

        Form15.WindowState = FormWindowState.Maximized

        Form15.Show()
    End Sub
    Private Sub WebBrowser2_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)


    End Sub
    Private Sub Button19_Click_1(sender As Object, e As EventArgs)
        Dim url As String
        url = "http://www.livecq.eu/"
        ' Hands the address to the shell, which opens it in the user's default browser rather than
        ' in a form of this program.
        System.Diagnostics.Process.Start(url)

    End Sub
    ''' <summary>
    ''' Uses the same steps as Button18_Click_1, but with Form17's browser.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs)
        Dim url As String
        url = "http://www.mmmonvhf.de/bcn_map.php"
        Form17.WebBrowser1.Navigate(New Uri(url))
        Form17.WebBrowser1.ScriptErrorsSuppressed = True

        Form17.WindowState = FormWindowState.Maximized

        Form17.Show()
    End Sub
    Private Sub WebBrowser3_DocumentCompleted_1(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs)
        MsgBox(TabControl1.SelectedIndex)
    End Sub
    Private Sub Timer7_Tick_1(sender As Object, e As EventArgs) Handles Timer7.Tick
        ' The local time comes from TimeOfDay. The UTC part keeps the text of DateTime.UtcNow from
        ' its tenth character onward, dropping the first nine. What remains therefore depends on
        ' how the current culture formats dates.
        Label6.Text = "Local " + CStr(TimeOfDay) + "    GMT " + Mid(CStr(DateTime.UtcNow), 10)
        ' The label is right-aligned against the form's width only on the first tick after startup
        ' is 1, 15 pixels in from the edge. Clearing the flag stops later ticks from moving it.
        If startup = 1 Then
            Label6.Left = Me.Width - (Label6.Width + 15)
            startup = 0
        End If
        If Form16.WindowState = FormWindowState.Maximized Then Exit Sub

    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        MsgBox(Label6.Width)
    End Sub
    ''' <summary>
    ''' Refreshes the index value and colours Label4 by range.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        ' kpv is read right after Form19.kp() returns, so the value used is whatever kpv holds at
        ' that point.
        Form19.kp()
        Dim kp As Object
        ' Val turns the text into a Double, and text that does not start with a number gives 0.
        kp = Val(kpv)
        ' The first matching Case wins, so the shared edges go to the lower band. 3 is green, 4 is
        ' yellow and 5 is orange, while 3.5 is yellow and 5.2 is red. Values below 1, including 0,
        ' leave the colour as it was.
        Select Case kp
            Case 1 To 3
                Label4.ForeColor = Color.Green
            Case 3 To 4
                Label4.ForeColor = Color.Yellow
            Case 4 To 5
                Label4.ForeColor = Color.Orange
            Case Is > 5
                Label4.ForeColor = Color.Red
        End Select

    End Sub
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Try
            ' Any exception from kpupdate is swallowed, so the timer keeps ticking and a failed
            ' update just leaves the old value shown.
            kpupdate()
        Catch
        End Try
    End Sub
    Private Sub Tropo_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Button24_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
    End Sub
    Private Sub Ms_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Aurora_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Beacon_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Eme_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem

    End Sub
    ''' <summary>
    ''' Selecting certain tabs hides a button linked to that tab: for example, index 9 hides
    ''' Button17 and index 15 hides Button20. Indices below 7 and indices 13, 14 and above 15 change
    ''' nothing. Nothing in this handler makes the buttons visible again.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedIndex

            Case Is = 7 : Button13.Visible = False
            Case Is = 8 : Button14.Visible = False
            Case Is = 9 : Button17.Visible = False
            Case Is = 10 : Button18.Visible = False
            Case Is = 11 : Button16.Visible = False
            Case Is = 12 : Button15.Visible = False
            Case Is = 15 : Button20.Visible = False
        End Select


    End Sub
    Private Sub Terminal_Click(sender As Object, e As EventArgs) Handles Terminal.Click
    End Sub
    Private Sub Dxspots_Click(sender As Object, e As EventArgs) Handles Dxspots.Click

    End Sub
    Private Sub ann_Click(sender As Object, e As EventArgs) Handles ann.Click
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub
    Private Sub chat_Click(sender As Object, e As EventArgs) Handles chat.Click

    End Sub
    Private Sub wcy_Click(sender As Object, e As EventArgs) Handles wcy.Click

    End Sub
    Private Sub loginut_Click(sender As Object, e As EventArgs) Handles loginut.Click

    End Sub
    Private Sub meter2_Click(sender As Object, e As EventArgs) Handles meter2.Click

    End Sub
    Private Sub meter6_Click(sender As Object, e As EventArgs) Handles meter6.Click

    End Sub
    Private Sub cm70_Click(sender As Object, e As EventArgs) Handles cm70.Click

    End Sub
    Private Sub Bandfilter_Click(sender As Object, e As EventArgs) Handles Bandfilter.Click

    End Sub
    Private Sub Callfilter_Click(sender As Object, e As EventArgs) Handles Callfilter.Click

    End Sub
    Private Sub dxmap_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button24_Click_1(sender As Object, e As EventArgs)
        Dim url As String
        url = "https://contest.ssa.se/"
        Form20.WebBrowser1.Navigate(New Uri(url))
        Form20.WebBrowser1.ScriptErrorsSuppressed = True

        Form20.WindowState = FormWindowState.Maximized

        Form20.Show()

    End Sub
    Private Sub WebBrowser4_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

    End Sub
    Private Sub WebBrowser5_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

    End Sub
    Private Sub Button25_Click(sender As Object, e As EventArgs)
        Dim url As String
        url = "http://www.on4kst.org/chat/login.php?band=2"
        Form21.WebBrowser1.Navigate(New Uri(url))
        Form21.WebBrowser1.ScriptErrorsSuppressed = True

        Form21.WindowState = FormWindowState.Maximized

        Form21.Show()

    End Sub
    ' chat uppkopplat
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click

        ' The command is built from the current chatgroup value, then the panel is hidden.
        send("chat " & chatgroup & " RC44")
        Panel1.Visible = False
    End Sub
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Label5.Visible = False
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Used by each quick-command button: send the caption as a command, switch to the Terminal
    ''' tab, and scroll DataGridView1 so its last row is the first one shown. Changing a button's
    ''' Text changes the command it sends.
    ''' </summary>
    Private Sub Button27_Click_1(sender As Object, e As EventArgs) Handles Button27.Click
        send(Button27.Text)
        TabControl1.SelectedTab = Terminal
        ' Rows.Count - 1 is the index of the last row. With 40 rows, for example, the grid scrolls
        ' to row 39.
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        send(Button28.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        send(Button29.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        send(Button30.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        send(Button31.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        send(Button32.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        send(Button33.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the current second, 0 to 59, to ListBox2. Selecting the new last item scrolls it into
    ''' view, and setting the index to -1 then removes the highlight.
    ''' </summary>
    Private Sub Button34_Click_1(sender As Object, e As EventArgs) Handles Button34.Click
        ListBox2.Items.Add(System.DateTime.Now.Second)
        ListBox2.SelectedIndex = ListBox2.Items.Count - 1
        ListBox2.SelectedIndex = -1
        Panel1.Visible = False
    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs)
        Form22.Show()
    End Sub

    Private Sub Button35_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListBox4_DoubleClick(sender As Object, e As EventArgs) Handles ListBox4.DoubleClick

        Dim stang As Integer
        ' Only OK clears the list.
        stang = MsgBox("Töm fönster?", vbOKCancel)
        If stang = MsgBoxResult.Ok Then ListBox4.Items.Clear()


    End Sub

    Private Sub ListBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same OK-only confirmation as ListBox4, here clearing ListBox5.
    ''' </summary>
    Private Sub ListBox5_DoubleClick(sender As Object, e As EventArgs) Handles ListBox5.DoubleClick
        Dim stang As Integer
        stang = MsgBox("Töm fönster?", vbOKCancel)
        If stang = MsgBoxResult.Ok Then ListBox5.Items.Clear()
    End Sub

    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged

    End Sub

    Private Sub Button35_Click_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button35_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub
    ''' <summary>
    ''' A left click sends Button10's caption, which the right-click handler below lets the user
    ''' change.
    ''' </summary>
    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click
        send(Button10.Text)
        TabControl1.SelectedTab = Terminal
    End Sub
    ''' <summary>
    ''' A right click asks for a new command. An empty answer, which includes pressing Cancel, keeps
    ''' the old caption. Any other answer becomes the caption and is saved through sparasnabbval.
    ''' </summary>
    Private Sub Button10_MouseDown(sender As Object, e As MouseEventArgs) Handles Button10.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim input As String
            input = InputBox("Skriv in kortkomando")
            If input = "" Then Exit Sub
            Button10.Text = input
            Call sparasnabbval()
        End If
    End Sub
    Private Sub Button35_Click_3(sender As Object, e As EventArgs) Handles Button35.Click
        send(Button35.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False

    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        send(Button36.Text)
        TabControl1.SelectedTab = Terminal
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Panel1.Visible = False
    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub SkickaDxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SkickaDxToolStripMenuItem.Click
        Form6.Show()
    End Sub

    Private Sub Digital_Click(sender As Object, e As EventArgs) Handles Digital.Click

    End Sub

    Private Sub DataGridView11_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView11.CellContentClick

    End Sub

    Private Sub BraLänkarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BraLänkarToolStripMenuItem.Click

    End Sub

    Private Sub BrandplanHFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrandplanHFToolStripMenuItem.Click

    End Sub

    Private Sub WSJTToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub UiuiToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Handles two menu items. All ten Form11 loaders run before Show, so the settings window opens
    ''' with its values already read in.
    ''' </summary>
    Private Sub InställningarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InställningarToolStripMenuItem1.Click, InställningarToolStripMenuItem.Click

        Form11.lesinstallningar()
        Form11.lesband()
        Form11.lesfilter()
        Form11.lescallfilter()
        Form11.lesloginscript()
        Form11.lescat()
        Form11.lessmtp()
        Form11.lesgridfilter()
        Form11.lesbandcallband()
        Form11.lescallband()

        Form11.Show()
    End Sub

    Private Sub SkickaDxSportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SkickaDxSportToolStripMenuItem.Click
        Form6.Show()
    End Sub

    Private Sub BraLänkarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BraLänkarToolStripMenuItem1.Click

    End Sub

    ''' <summary>
    ''' Writes the embedded PDF to the path held in lankar(2). FileMode.Create replaces any existing
    ''' file there.
    ''' </summary>
    Private Sub BandplanVHSHFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BandplanVHSHFToolStripMenuItem.Click
        Dim pdf As Byte() = My.Resources.VUSHF
        Using fs1 As FileStream = New FileStream(lankar(2), FileMode.Create)
            fs1.Write(pdf, 0, pdf.Length)
        End Using

        ' The stream is closed by the end of the Using block before this runs, so the default PDF
        ' viewer opens a complete file.
        Process.Start(lankar(2))
    End Sub

    ''' <summary>
    ''' Uses the same steps as the VHF plan, with a different embedded PDF and the path in
    ''' lankar(1).
    ''' </summary>
    Private Sub BandplanHFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BandplanHFToolStripMenuItem.Click
        Dim pdf As Byte() = My.Resources.IARU_reg_1_HF_Bandplan
        Using fs1 As FileStream = New FileStream(lankar(1), FileMode.Create)
            fs1.Write(pdf, 0, pdf.Length)
        End Using

        Process.Start(lankar(1))
    End Sub

    ''' <summary>
    ''' Each of these menu items opens one fixed entry of lankar through the shell, which chooses
    ''' the program that handles it. The indices 3 to 15 are used here.
    ''' </summary>
    Private Sub WSJTToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles WSJTToolStripMenuItem.Click
        Process.Start(lankar(3))
    End Sub

    Private Sub Log4omToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Log4omToolStripMenuItem.Click
        Process.Start(lankar(4))
    End Sub

    Private Sub SSAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SSAToolStripMenuItem.Click
        Process.Start(lankar(5))
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Process.Start(lankar(6))
    End Sub

    Private Sub TropoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TropoToolStripMenuItem.Click
        Process.Start(lankar(7))
    End Sub

    Private Sub KSTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KSTToolStripMenuItem.Click
        Process.Start(lankar(8))
    End Sub

    Private Sub AuroraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuroraToolStripMenuItem.Click
        Process.Start(lankar(9))
    End Sub

    Private Sub BeaconToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeaconToolStripMenuItem.Click
        Process.Start(lankar(10))
    End Sub

    Private Sub EmeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmeToolStripMenuItem.Click
        Process.Start(lankar(11))
    End Sub

    Private Sub DxmapToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles DxmapToolStripMenuItem.Click
        Process.Start(lankar(12))
    End Sub

    Private Sub SnabbkommandonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SnabbkommandonToolStripMenuItem.Click
        Form4.Show()
    End Sub

    Private Sub SpiderCommandsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpiderCommandsToolStripMenuItem.Click
        Process.Start(lankar(13))
    End Sub

    Private Sub Button18_Click_2(sender As Object, e As EventArgs)
        Button15.Visible = True
    End Sub


    Private Sub Button18_Click_3(sender As Object, e As EventArgs)
        Form19.Show()

        Exit Sub
    End Sub

    Private Sub DXInformatiomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXInformatiomToolStripMenuItem.Click
        Process.Start(lankar(14))
    End Sub

    Private Sub SSAContestCalaenderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SSAContestCalaenderToolStripMenuItem.Click
        Process.Start(lankar(15))
    End Sub

    Private Sub DataGridView12_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView12.CellContentClick

    End Sub

    Private Sub Button19_Click_2(sender As Object, e As EventArgs)
        Button18.Visible = True
    End Sub
    Private Sub Button18_Click_4(sender As Object, e As EventArgs) Handles Button18.Click
        Button18.Visible = False
    End Sub

    Private Sub EgnaAnteckningarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EgnaAnteckningarToolStripMenuItem.Click
        Form7.Show()

    End Sub

    ''' <summary>
    ''' Draws the text of tab 5 in bold black, centred within its header rectangle. The drawing uses
    ''' a Graphics from CreateGraphics and is not stored, so the next repaint of the tab strip draws
    ''' the header in the normal way again.
    ''' </summary>
    Private Sub Button20_Click_1(sender As Object, e As EventArgs)
        Dim TabSel As Integer = 5
        Dim rettText As Rectangle = TabControl1.GetTabRect(TabSel)
        Dim myTab As TabPage = TabControl1.TabPages(TabSel)
        Dim foreBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim drawFormat As StringFormat = New StringFormat()
        drawFormat.Alignment = StringAlignment.Center
        drawFormat.LineAlignment = StringAlignment.Near
        Dim drawFont As Font = New Font(TabControl1.Font.Name, TabControl1.Font.Size, FontStyle.Bold)

        TabControl1.CreateGraphics().DrawString(myTab.Text, drawFont, foreBrush, rettText, drawFormat)

        foreBrush.Dispose()

    End Sub

    Private Sub Button21_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button20_Click_2(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button19_Click_3(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Mails a spot using the settings in smtp. smtp(1) is the host, smtp(2) the port, smtp(3) and
    ''' smtp(4) the login, smtp(5) and smtp(6) the sender and receiver, smtp(16) the subject, and
    ''' smtp(17) selects an HTML body.
    ''' </summary>
    Public Sub sendmailport(ByVal spot, ByVal cal)
        Try
            ' If the host, port, sender or receiver is empty, nothing is sent. Or evaluates all
            ' four tests, and any empty one is enough to exit.
            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then Exit Sub
            Dim SmtpMail As New SmtpClient
            Dim mail As New MailMessage
            Dim eMailAdress As String = smtp(3)
            Dim eMailPassword As String = smtp(4)

            ' Angle brackets in the spot become spaces before either body is built, so the spot
            ' text cannot open or close tags in the HTML body.
            spot = Replace(spot, ">", " ")
            spot = Replace(spot, "<", " ")

            SmtpMail.Credentials = New Net.NetworkCredential(eMailAdress, eMailPassword)
            ' The port setting is converted implicitly to an Integer. A non-numeric value throws
            ' here and ends the method through the Catch.
            SmtpMail.Port = smtp(2)
            SmtpMail.Host = smtp(1)

            mail.From = New MailAddress(smtp(5))
            Dim oMailBody As String
            mail.To.Add(smtp(6))
            mail.Subject = smtp(16)


            ' The setting is compared with True, so its value must convert to a Boolean. Otherwise
            ' the plain-text body is built.
            If smtp(17) = True Then
                mail.IsBodyHtml = True

                oMailBody = ""
                oMailBody = oMailBody & "<html><body><p></p>"
                oMailBody = oMailBody & "<table width='80%' border='0' cellpadding='0' cellspacing='0' bgcolor='white'>"
                oMailBody = oMailBody & "</tr>"
                oMailBody = oMailBody & "<tr>"
                ' Both bodies name the sender from def(7).
                oMailBody = oMailBody & "<td><h1><center><span style='color:#0000FF'><u>" & "Nytt spot dxcluster bandfilter från: " & def(7) & "</u></span></center></h1></td>"
                oMailBody = oMailBody & "</tr>"
                oMailBody = oMailBody & "<br>"
                oMailBody = oMailBody & "<tr>"
                ' Now() is turned into text in the current culture's format, and the plain-text
                ' body does the same.
                oMailBody = oMailBody & "<th><b><h2><center> Tid:" & Now() & "</h2></center><b></th>"
                oMailBody = oMailBody & "</tr>"
                oMailBody = oMailBody & "<br>"
                oMailBody = oMailBody & "<tr>"
                oMailBody = oMailBody & "<th><b><h2><center>" & spot & "</h2></center></b></th>"
                oMailBody = oMailBody & "</tr>"
                oMailBody = oMailBody & "</table></body></html>"
            Else
                oMailBody = "DXspot från dxcluster från:" & def(7) & " "
                oMailBody = oMailBody & Now & "   " & spot


            End If

            mail.Body = oMailBody

            ' Any failure while building or sending, such as a refused login or an unreachable
            ' host, is swallowed by the empty Catch. The spot is then simply not mailed, and the
            ' caller is not told.
            SmtpMail.Send(mail)

        Catch
        End Try

    End Sub

End Class

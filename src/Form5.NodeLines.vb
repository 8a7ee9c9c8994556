' Turns the text arriving from a DX cluster server connection into display rows, handling one line
' per timer tick. Timer4_Tick takes a line off the shared buffer inn and answers login and
' password prompts from def. It then handles chat-group control codes and cuts DX spots at fixed
' columns into per-band grids. Finally it writes every line that survives into DataGridView1,
' coloured by the category left in reddxcluster. The counter wd is cleared whenever inn holds
' data; it starts a background getMessage at 900 and forces a full reconnect past 1800.
Imports System
Imports System.Media
Imports System.Net.Mail
Imports System.Text.Encoding
Imports System.Threading
Imports System.IO.Ports
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar
Imports System.Security.Policy
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D


Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles at most one line of inn per tick, so a burst of lines drains over several ticks. Any
    ''' exception inside, such as Mid given a negative length, is swallowed by the empty Catch. By
    ''' then the line has already been cut from inn, so it is dropped without reaching
    ''' DataGridView1.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Try
            Dim rad As String, nr As Integer
            Dim tippsare, frq, meddelande, txt, reddxcluster, inn8 As String, n, nn As Integer
            Dim tid As String, n2 As Integer
            Dim dx As String


            rad = ""
            ' nr picks the main-grid row as RowCount - nr. With 2 it names the same row as the
            ' hard-coded RowCount - 2 used for the fore colours below.
            nr = 2
            ' The equality test fires only on a tick where wd is exactly 900, not on every tick
            ' past it.
            If wd = 900 Then
                Dim t As New Thread(AddressOf Me.getMessage)
                t.Start()
            End If

            ' Apart from the reconnect itself, wd is cleared only further down, once inn holds data.
            ' So a reconnect happens only when nothing has arrived while wd climbed past 1800.
            If wd > 1800 Then 'TIMEOUT
                ' The stream is closed before the socket it came from, and then connect() opens a
                ' new session. Resetting wd means the next reconnect needs wd to climb past 1800
                ' again.
                serverStream.Close()
                clientSocket.Close()
                connect()
                Label5.Visible = True
                wd = 0
            End If

            If inn = "" Then
                Exit Sub
            End If
            ' Above 25000 characters the whole buffer is discarded, including any partial line,
            ' and the tick ends.
            If Len(inn) > 25000 Then
                inn = ""
                Exit Sub
            End If
            wd = 0
            ' A complete line is taken up to the first CR LF, and the two terminator characters
            ' are cut off the rest. For example, inn = "A" & vbCrLf & "B" gives rad "A" and leaves
            ' "B" for the next tick.
            n = InStr(inn, vbCrLf)
            If n > 0 Then
                rad = Mid(inn, 1, n - 1)
                inn = Mid(inn, n + 2)
            Else
                ' Prompts arrive without CR LF, so a buffer holding one is taken whole. inn is
                ' cleared only by the branches below that actually answer the prompt; otherwise
                ' the same text is offered again next tick.
                If InStr(inn, "login:") > 0 Or InStr(inn, "password:") > 0 Then
                    If inn <> "" Then
                        rad = inn
                    End If
                End If
            End If
            ' A partial line with no prompt leaves rad empty and stays in inn until its CR LF
            ' arrives.
            If rad = "" Then
                Exit Sub
            End If
            ' txt keeps the untouched line for all later matching, because rad may be cleared
            ' below once a login prompt is answered.
            txt = rad

            ' Clearing rad here means a chunk holding both prompts answers only the login. The
            ' password test below then sees an empty rad and waits for its own prompt.
            If InStr(rad, "login:") > 0 Then
                If def(7) <> "" Then
                    rad = ""
                    inn = ""
                    send(def(7))

                    ' With an empty def(4) no password prompt is awaited, so the follow-up runs
                    ' here straight after the user name. It joins chatgroup unless terminalmode is
                    ' 1, sends set/nobeep, runs korloginscript and chattlogin, then sends
                    ' set/login or unset/login depending on installningardxcluster(9).
                    If def(4) = "" Then
                        send(def(4))
                        My.Application.DoEvents()
                        If terminalmode <> 1 Then
                            send("JOIN " & chatgroup)
                        End If
                        send("set/nobeep")
                        korloginscript()
                        chattlogin()
                        If installningardxcluster(9) = True Then
                            send("set/login")
                        Else
                            send("unset/login")
                        End If
                    End If
                End If
            End If
            If InStr(rad, "password:") > 0 Then
                If def(4) <> "" Then
                    inn = ""
                    send(def(4))
                    ' DoEvents lets the form process pending messages between the password and the
                    ' follow-up commands, which are the same as in the login branch.
                    My.Application.DoEvents()
                    If terminalmode <> 1 Then
                        send("JOIN " & chatgroup)
                    End If
                    send("set/nobeep")
                    korloginscript()
                    chattlogin()
                    If installningardxcluster(9) = True Then
                        send("set/login")
                    Else
                        send("unset/login")
                    End If
                End If
            End If

            ' Lines containing "<chatgroup> de <call>:" carry control codes between clients. The
            ' code is the five characters starting two places after the first colon, trimmed.
            If InStr(txt, chatgroup & " de ") > 0 Then
                Dim p1 As Integer
                p1 = InStr(txt, ":")
                Dim p11 As Integer
                p11 = InStr(txt, chatgroup & " de ") + Len(chatgroup) + 1
                Dim kom = Trim(Mid(txt, p1 + 2, 5))
                ' Worked example with chatgroup "GRP" and txt "GRP de CALL1: RC41": p11 = 1 + 3 +
                ' 1 = 5 and p1 = 13, so call1 = Mid(txt, 8, 5) = "CALL1" and kom = Mid(txt, 15, 5)
                ' trimmed = "RC41". With no colon p1 is 0, the length goes negative, Mid throws
                ' and the Catch drops the line.
                Dim call1 = Trim(Mid(txt, p11 + 3, p1 - p11 - 3))

                ' Each recognised code ends the tick with Exit Sub, so those lines never reach DX
                ' parsing or DataGridView1. An unrecognised code falls through, and because the
                ' line starts with chatgroup it can be shown as chat further down.
                Select Case kom
                    ' RC40 is answered with an RC41 line to the group and noted in ListBox3. RC44
                    ' below is likewise answered with RC45 carrying version.
                    Case "RC40"
                        send("chat " & chatgroup & " RC41")
                        ListBox3.Items.Add("Pålooggade klockan " & Now)
                        ListBox3.TopIndex = ListBox3.Items.Count - 1
                        Exit Sub
                    Case "RC41"
                        ' Mid(txt, p1 + 8) starts seven characters after the colon, skipping the
                        ' space, the four-character code and two more characters before the detail
                        ' text.
                        ListBox3.Items.Add(call1 & " är påloggad " & Mid(txt, p1 + 8))
                        ListBox3.TopIndex = ListBox3.Items.Count - 1
                        Exit Sub
                    Case "RC42"
                        ListBox3.Items.Add(call1 & " loggade på chatten " & Now)
                        ListBox3.TopIndex = ListBox3.Items.Count - 1
                        Exit Sub
                    Case "RC43"
                        ListBox3.Items.Add(call1 & " Version " & Mid(txt, p1 + 8))
                        ListBox3.TopIndex = ListBox3.Items.Count - 1
                        Exit Sub
                    Case "RC44"
                        send("chat " & chatgroup & " RC45 " & version)
                        Exit Sub
                    Case "RC45"
                        ListBox3.Items.Add(call1 & " Version" & Mid(txt, p1 + 8))
                        ListBox3.TopIndex = ListBox3.Items.Count - 1
                        Exit Sub
                End Select
            End If

            ' The spot fields are cut at fixed columns: spotter from 7, frequency 14 to 25, dx 25
            ' to 34, comment 40 to 69, time 71 to 76 and inn8 77 to 80. A spot in another layout
            ' yields shifted or empty fields. rotate2 is called before DataGridView2 row 0 is
            ' rewritten at saknasfrq.
            If InStr(txt, "DX de") > 0 Then
                rotate2()
                tippsare = Trim(Mid(txt, 7, 10))
                n = InStr(tippsare, ":")
                If n > 0 Then
                    ' The spotter field can run into its colon: "CALL1:" becomes "CALL1".
                    tippsare = Mid(tippsare, 1, n - 1)

                End If
                frq = Trim(Mid(txt, 14, 12))
                If frq = "" Then
                    ' With no frequency every band test is skipped. tid, dx, meddelande and inn8
                    ' are still unassigned, so DataGridView2 gets empty values. reddxcluster also
                    ' stays unassigned and ends in the Case Else colours unless a later test sets
                    ' it.
                    GoTo saknasfrq
                End If
                tid = Trim(Mid(txt, 71, 6))
                inn8 = Trim(Mid(txt, 77, 4))
                meddelande = Trim(Mid(txt, 40, 30))
                dx = Trim(Mid(txt, 25, 10))
                reddxcluster = "DX"
                ' If nrft8frq is 0 the body never runs, so even the FT8 text test is skipped. A
                ' spot matches when frq lies from ft8frq(n) up to but not including ft8frq(n) + 1,
                ' or when the upper-cased line contains FT8. Exit For keeps only the first match.
                For n = 1 To nrft8frq
                    If (Val(frq) >= Val(ft8frq(n)) And Val(frq) < Val(ft8frq(n)) + 1.0) Or InStr(UCase(txt), "FT8") Then
                        reddxcluster = "FT48"
                        rotate11()
                        DataGridView11.Rows(0).Cells(0).Value = txt
                        DataGridView11.Rows(0).Cells(0).Style.ForeColor = Color.Black
                        ' Index 0 of smprefix is never compared. Within one entry a dx match (red)
                        ' overrides a spotter match (yellow), but a later entry can repaint: a dx
                        ' match on entry 1 followed by a spotter match on entry 2 ends yellow.
                        For n2 = 1 To UBound(smprefix)
                            If Mid(tippsare, 1, 2) = smprefix(n2) Then
                                DataGridView11.Rows(0).Cells(0).Style.ForeColor = Color.Yellow
                            End If
                            If Mid(dx, 1, 2) = smprefix(n2) Then
                                DataGridView11.Rows(0).Cells(0).Style.ForeColor = Color.Red
                            End If
                        Next
                        ' With installningardxcluster(15) set, an FT8 spot stops here and appears
                        ' only in DataGridView11, not in DataGridView2, the band grids or
                        ' DataGridView1.
                        If installningardxcluster(15) = True Then
                            Exit Sub
                        End If
                        Exit For

                    End If


                Next

                ' Band tests use exclusive bounds on Val(frq); this one takes values above 49999
                ' and below 52000, so "50313.0" enters. An FT48 mark survives the VHF2 default but
                ' is replaced by VHF on a prefix match.
                If Val(frq) > 49999 And Val(frq) < 52000 Then
                    rotate5()
                    DataGridView5.Rows(0).Cells(0).Value = txt
                    DataGridView5.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                    DataGridView5.Rows(0).Cells(0).Style.ForeColor = Color.Black
                    If reddxcluster <> "FT48" Then
                        reddxcluster = "VHF2"
                    End If
                    For n2 = 1 To UBound(smprefix)
                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            ' Alarms here are gated on Button17 being hidden. Once the 432000
                            ' block has shown Button17, no further alarms sound from this block,
                            ' the 144000 block or that block.
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button14.Visible = True
                            reddxcluster = "VHF"
                            DataGridView5.Rows(0).Cells(0).Style.ForeColor = Color.Yellow
                            ' Mail goes out once per matching smprefix entry on each side, so a
                            ' spot whose spotter and dx both match sends two mails.
                            If smtp(9) = True Then
                                sendmailband(txt, frq)
                            End If
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button14.Visible = True
                            reddxcluster = "VHF"
                            DataGridView5.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                            DataGridView5.Rows(0).Cells(0).Style.ForeColor = Color.Red
                            If smtp(9) = True Then
                                sendmailband(txt, frq)
                            End If
                        End If
                    Next
                End If
                ' Takes values above 143999 and below 146000.
                If Val(frq) > 143999 And Val(frq) < 146000 Then
                    rotate4()
                    DataGridView4.Rows(0).Cells(0).Value = txt
                    DataGridView4.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                    DataGridView4.Rows(0).Cells(0).Style.ForeColor = Color.Black
                    If reddxcluster <> "FT48" Then
                        reddxcluster = "VHF2"
                    End If
                    For n2 = 1 To UBound(smprefix)

                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button13.Visible = True
                            reddxcluster = "VHF"
                            DataGridView4.Rows(0).Cells(0).Style.ForeColor = Color.Yellow
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button13.Visible = True
                            reddxcluster = "VHF"
                            DataGridView4.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                            DataGridView4.Rows(0).Cells(0).Style.ForeColor = Color.Red
                        End If
                        ' The spotter and dx tests are combined here, so when both match the same
                        ' entry only one mail is sent.
                        If Mid(dx, 1, 2) = smprefix(n2) Or Mid(tippsare, 1, 2) = smprefix(n2) Then
                            If smtp(10) = True Then
                                sendmailband(txt, frq)
                            End If
                        End If
                    Next
                End If
                ' Takes values above 431999 and below 438000, with mail controlled by smtp(11).
                If Val(frq) > 431999 And Val(frq) < 438000 Then
                    rotate10()
                    DataGridView10.Rows(0).Cells(0).Value = txt
                    If reddxcluster <> "FT48" Then
                        reddxcluster = "VHF2"
                    End If
                    DataGridView10.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                    DataGridView10.Rows(0).Cells(0).Style.ForeColor = Color.Black
                    For n2 = 1 To UBound(smprefix)

                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button17.Visible = True
                            reddxcluster = "VHF"
                            DataGridView10.Rows(0).Cells(0).Style.ForeColor = Color.Yellow
                            If smtp(11) = True Then
                                sendmailband(txt, frq)
                            End If
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(11) = "True" And Button17.Visible = False Then
                                Larm2_6m()
                            End If
                            Button17.Visible = True
                            reddxcluster = "VHF"
                            DataGridView10.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                            DataGridView10.Rows(0).Cells(0).Style.ForeColor = Color.Red
                            If smtp(11) = True Then
                                sendmailband(txt, frq)
                            End If
                        End If
                    Next
                End If
                ' Takes values above 27999 and below 29701. This block uses alarm setting 10 and
                ' Button18 instead, sends no mail and leaves reddxcluster alone, so the main-grid
                ' colour stays DX or FT48.
                If Val(frq) > 27999 And Val(frq) < 29701 Then
                    rotate12()
                    DataGridView12.Rows(0).Cells(0).Value = txt
                    DataGridView12.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                    DataGridView12.Rows(0).Cells(0).Style.ForeColor = Color.Black
                    For n2 = 1 To UBound(smprefix)

                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(10) = "True" And Button18.Visible = False Then
                                Larm2_6m()
                            End If
                            Button18.Visible = True
                            DataGridView12.Rows(0).Cells(0).Style.ForeColor = Color.Yellow
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            If installningardxcluster(10) = "True" And Button18.Visible = False Then
                                Larm2_6m()
                            End If
                            Button18.Visible = True
                            DataGridView12.Rows(0).Cells(0).Style.BackColor = Color.LightSteelBlue
                            DataGridView12.Rows(0).Cells(0).Style.ForeColor = Color.Red
                        End If
                    Next
                End If
                ' This block and the next have no grid of their own. They only set reddxcluster,
                ' using the variant ending in 2 when any prefix matches, and they replace an FT48
                ' mark.
                If Val(frq) > 1200000 And Val(frq) < 1300000 Then
                    reddxcluster = "1296"
                    For n2 = 1 To UBound(smprefix)
                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            reddxcluster = "12962"
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            reddxcluster = "12962"
                        End If
                    Next
                End If
                If Val(frq) > 9900000 And Val(frq) < 11000000 Then
                    reddxcluster = "100000"
                    For n2 = 1 To UBound(smprefix)

                        If Mid(tippsare, 1, 2) = smprefix(n2) Then
                            reddxcluster = "100002"
                        End If
                        If Mid(dx, 1, 2) = smprefix(n2) Then
                            reddxcluster = "100002"
                        End If
                    Next
                End If
saknasfrq:
                ' Reached both by the parsed path and by the GoTo. Row 0 gets time, dx, frequency,
                ' comment, spotter and inn8 in that column order.
                DataGridView2.Rows(0).Cells(0).Value = tid
                DataGridView2.Rows(0).Cells(1).Value = dx
                DataGridView2.Rows(0).Cells(2).Value = frq
                DataGridView2.Rows(0).Cells(3).Value = meddelande
                DataGridView2.Rows(0).Cells(4).Value = tippsare
                DataGridView2.Rows(0).Cells(5).Value = inn8

                ' The call-filter check runs only when filtercallnr is above 0, and
                ' callfiltertraff is read back as 1 to mark a hit.
                Call Form11.kollafilter(frq, txt, dx, tippsare)
                If filtercallnr > 0 Then
                    ' callfiltertraff is cleared before the check and read after it. A 1 left over
                    ' from an earlier line therefore cannot mark this one.
                    callfiltertraff = 0
                    kollafiltercall(Trim(dx), txt, frq)
                    If callfiltertraff = 1 Then
                        reddxcluster = "CALFILTER"
                    End If
                End If
                callfiltertraff = 0
                ' The band-filter check runs on every spot with the flag cleared just before it,
                ' so either check alone can mark the line CALFILTER.
                kollafiltercallband(Trim(dx), txt, frq)
                If callfiltertraff = 1 Then
                    reddxcluster = "CALFILTER"
                End If
                kollafiltergrid(inn8, txt)
                ' dx is already trimmed, so this is an exact match against def(1). It
                ' overrides a call-filter or band colour.
                If dx = def(1) Then
                    reddxcluster = "EGETCALL"
                End If
            End If

            ' Announcement lines go to DataGridView3 and take ANN, replacing any earlier mark. The
            ' checks below can replace it in turn, so the last match decides the colour.
            If InStr(txt, "To ALL de") > 0 Then
                rotate3()
                DataGridView3.Rows(0).Cells(0).Value = txt
                reddxcluster = "ANN"

            End If

            ' A talk line must contain the upper-cased def(7) followed by " de", plus a colon. It
            ' is added to ListBox1, the talk tab is brought forward and the form is shown.
            If InStr(txt, UCase(def(7)) & " de") > 0 And InStr(txt, ":") > 0 Then

                ListBox1.Items.Add(Now & " " & txt)
                TabControl1.SelectedTab = talk
                reddxcluster = "TALK"
                ListBox1.TopIndex = ListBox1.Items.Count - 1
                Me.Show()

                If installningardxcluster(8) = "True" Then
                    Larmtalkchat()
                End If

            End If

            ' Worked example: "User CALL1 has logged out" gives inn8 = "CALL1 has logged out" and
            ' nn = 7. Cell 1 is then "CALL1 " with its trailing space, and cell 2 is "logged out".
            If InStr(txt, "User") > 0 And InStr(txt, "has logged out") > 0 Then
                reddxcluster = "USERUT"
                rotate6()
                nn = InStr(txt, "User")
                ' inn8 is reused here and overwrites the spot value, which DataGridView2 and
                ' kollafiltergrid have already consumed.
                inn8 = Mid(txt, nn + 5)
                nn = InStr(inn8, "has")
                DataGridView6.Rows(0).Cells(0).Value = Now
                DataGridView6.Rows(0).Cells(1).Value = Mid(inn8, 1, nn - 1)
                DataGridView6.Rows(0).Cells(2).Value = Mid(inn8, nn + 4)
                DataGridView6.Rows(0).Cells(0).Style.BackColor = Color.Yellow
                DataGridView6.Rows(0).Cells(1).Style.BackColor = Color.Yellow
                DataGridView6.Rows(0).Cells(2).Style.BackColor = Color.Yellow

            End If

            If InStr(txt, "User") > 0 And InStr(txt, "has logged in") > 0 Then
                reddxcluster = "USERIN"
                rotate6()
                nn = InStr(txt, "User")
                inn8 = Mid(txt, nn + 5)
                nn = InStr(inn8, "has")
                DataGridView6.Rows(0).Cells(0).Value = Now
                DataGridView6.Rows(0).Cells(1).Value = Mid(inn8, 1, nn - 1)
                DataGridView6.Rows(0).Cells(2).Value = Mid(inn8, nn + 4)
                ' The call passed to loggalogin is trimmed, unlike the grid cell.
                If installningardxcluster(18) = True Then
                    loggalogin(Trim(Mid(inn8, 1, nn - 1)))
                End If
                DataGridView6.Rows(0).Cells(0).Style.BackColor = Color.LightSeaGreen
                DataGridView6.Rows(0).Cells(1).Style.BackColor = Color.LightSeaGreen
                DataGridView6.Rows(0).Cells(2).Style.BackColor = Color.LightSeaGreen
            End If

            ' A chat line must begin with chatgroup itself. Selecting the last ListBox2 item and
            ' then clearing the selection brings it into view without leaving it highlighted.
            If Mid(txt, 1, Len(chatgroup)) = chatgroup And terminalmode <> 1 Then
                ListBox2.Items.Add(Now & " " & txt)
                ListBox2.SelectedIndex = ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = -1
                TabControl1.SelectedTab = chat
                reddxcluster = "CHAT"
                Me.Show()

                If installningardxcluster(8) = "True" Then
                    Larmtalkchat()
                End If
            End If


            ' InStr's position is used as the condition, so a match at any position counts as
            ' true.
            If InStr(txt, "New mail has arrived for you") Then
                reddxcluster = "NEWMAIL"

            End If

            If InStr(txt, "WCY de") Or InStr(txt, "WWV de") Then
                rotate7()
                DataGridView7.Rows(0).Cells(0).Value = txt
                ' " WCY" starts with a space and matches no Case below, so these lines get the
                ' Case Else colours.
                reddxcluster = " WCY"

            End If

            ' Every line that gets this far goes into the main list. Row RowCount - nr gets the
            ' text.
            rotate()
            DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Value = txt
            ' The last mark set above decides the colours. With installningardxcluster(22) set,
            ' plain DX spots and unmarked lines share a black background with light green text;
            ' otherwise they are white with black text.
            Select Case reddxcluster
                Case "DX"
                    If installningardxcluster(22) = True Then
                        DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Black
                        DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.LightGreen
                    Else
                        DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.White
                        DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                    End If
                Case "ANN"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LightSeaGreen
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                Case "TALK"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LightSteelBlue
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                Case "USERIN"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LightSkyBlue
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Green
                Case "USERUT"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LightSkyBlue
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Red
                Case "CHAT"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LemonChiffon
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                Case "NEWMAIL"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Yellow
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                Case "EGETCALL"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Red
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Blue
                Case "CALFILTER"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.IndianRed
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Yellow
                Case "VHF"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.IndianRed
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Blue
                Case "VHF2"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = System.Drawing.SystemColors.ActiveCaption
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Blue
                Case "KW10"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = System.Drawing.SystemColors.ActiveCaption
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Maroon
                Case "FT48"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.LightGray
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Blue
                Case "1296"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Orange
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Red
                Case "12962"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Yellow
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Red
                Case "100000"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Green
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                Case "100002"
                    DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Blue
                    DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Red
                Case Else
                    If installningardxcluster(22) = True Then
                        DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.Black
                        DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.LightGreen
                    Else
                        DataGridView1.Rows(DataGridView1.RowCount - nr).Cells(0).Style.BackColor = Color.White
                        DataGridView1.Rows(DataGridView1.RowCount - 2).Cells(0).Style.ForeColor = Color.Black
                    End If
            End Select

        Catch
        End Try

    End Sub

End Class

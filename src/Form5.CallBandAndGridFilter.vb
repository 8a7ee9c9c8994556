' Checks incoming cluster spots against the user's callsign/band filters and grid filters, and
' plays the alert sounds. Each filter match sets a shared hit flag, calls rotate9 or rotate13,
' then writes the spot into row 0 of DataGridView9 or DataGridView13. A callsign match can also
' log the spot to ListBox4, bring the form forward, show a priority popup on Form13, and send an
' SMS or mail built from the filter row's contact columns. Any error inside the two filter checks
' or the sound routines is caught and dropped, so a failed match or alert never reaches the
' caller.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameters are untyped, so they arrive as Object. A filter row's columns are read as 1 for
    ''' the pattern, 2–16 for bands, 17–19 for contact data and 21 for the priority flag. If the
    ''' frequency falls in no range, band stays 0, and the band test then reads column 0 of each
    ''' row.
    ''' </summary>
    Sub kollafiltercallband(ByVal cal, ByVal txt, ByVal frq)
        Try
            Dim tr As Integer
            Dim h As Integer
            Dim band As Integer
            ' Maps the spot frequency to a filter column, 2 through 16. Val reads the kHz text
            ' ("14074.0") whatever the culture. Both ends of each range count, so 14074 falls in
            ' 13999 To 14351 and selects column 11.
            Select Case Val(frq)
                Case 1239000 To 1301000
                    band = 2
                Case 431999 To 439000
                    band = 3
                Case 143999 To 146000
                    band = 4
                Case 69900 To 70500
                    band = 5
                Case 49999 To 52000
                    band = 6
                Case 27999 To 29701
                    band = 7
                Case 24889 To 24991
                    band = 8
                Case 20999 To 21451
                    band = 9
                Case 18067 To 18169
                    band = 10
                Case 13999 To 14351
                    band = 11
                Case 10099 To 10151
                    band = 12
                Case 6999 To 7201
                    band = 13
                Case 5249 To 5451
                    band = 14
                Case 3499 To 3801
                    band = 15
                Case 1809 To 2000
                    band = 16
                Case Else

            End Select
            ' Rows start at index 1. The first row whose pattern and band both match handles the
            ' spot and ends the sub, so later matching rows are never used.
            For tr = 1 To filtercallbandnr
                ' A '*' after the first character turns the pattern into a prefix match. With
                ' "SM5*", h is 4, so the first three characters of pattern and call are compared:
                ' "SM5ABC" matches. A pattern with no star (h = 0) or starting with one (h = 1)
                ' takes the exact-match branch instead.
                h = InStr(Trim(filtercallband(tr, 1)), "*")
                If h > 1 Then
                    ' VB's And evaluates both sides, so the band column is read even when the
                    ' prefix differs.
                    If Mid(Trim(filtercallband(tr, 1)), 1, h - 1) = Mid(Trim(cal), 1, h - 1) _
                        And filtercallband(tr, band) = True Then
                        ' This flag tells other code that a callsign filter has hit.
                        callfiltertraff = 1
                        rotate9()

                        ' The cell colour comes from the row index Mod 20, so rows 3 and 23 share
                        ' ferg(3).
                        DataGridView9.Rows(0).Cells(0).Style.BackColor = ferg(tr Mod 20)
                        DataGridView9.Rows(0).Cells(0).Value = txt
                        ' Only the first 36 characters of the spot go into the history list.
                        ListBox4.Items.Add(Mid(txt, 1, 36))
                        ' The settings are stored as strings, so they are compared with "True"
                        ' rather than tested as Booleans.
                        If installningardxcluster(6) = "True" Then
                            Me.WindowState = FormWindowState.Normal
                            Me.Show()
                            TabControl1.SelectedTab = Callfilter
                        End If

                        If installningardxcluster(7) = "True" Then
                            Larmdx()
                        End If
                        Button15.Visible = True
                        ' A leading "+" in column 19 selects SMS delivery. Any other value selects
                        ' mail. Both routes take columns 17, 18 and 19 plus the spot and
                        ' frequency.
                        If Mid(filtercallband(tr, 19), 1, 1) = "+" Then
                            ' Column 21 marks a priority-1 filter. It raises Form13 on top with
                            ' the spot and frequency and plays the loudest alert. It also prefixes
                            ' the outgoing message with the PRIO 1 marker.
                            If filtercallband(tr, 21) = True Then
                                Form13.TextBox1.Text = "***** LARM PRIO1 spot *****  " & txt & "  " & frq
                                Form13.Visible = True
                                Form13.TopMost = True
                                Larmtegetcall()
                            End If
                            ' Sending needs smtp(7) enabled and a non-empty column 17. Otherwise
                            ' only the on-screen and sound alerts happen.
                            If smtp(7) = True And filtercallband(tr, 17) <> "" Then
                                If filtercallband(tr, 21) = True And filtercallband(tr, 17) <> "" Then
                                    sendsms(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), " ***** PRIO 1  ***** " & txt, frq)
                                Else
                                    sendsms(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), txt, frq)
                                End If
                            End If
                        Else
                            If filtercallband(tr, 21) = True Then
                                Form13.TextBox1.Text = "***** LARM PRIO1 spot *****  " & txt & "  " & frq
                                Form13.Visible = True
                                Form13.TopMost = True
                                Larmtegetcall()
                            End If
                            If smtp(7) = True And filtercallband(tr, 17) <> "" Then
                                If filtercallband(tr, 21) = True Then
                                    sendmailcallband(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), " ***** PRIO 1  ***** " & txt, frq)
                                Else
                                    sendmailcallband(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), txt, frq)
                                End If
                            End If
                        End If
                        ' Returning here skips the remaining rows and the list trimming below.
                        Exit Sub
                    End If
                Else
                    ' Exact branch: both sides are trimmed, so "SM5ABC " matches "SM5ABC".
                    If Trim(filtercallband(tr, 1)) = Trim(cal) And filtercallband(tr, band) = True Then
                        callfiltertraff = 1
                        rotate9()

                        DataGridView9.Rows(0).Cells(0).Style.BackColor = ferg(tr Mod 20)
                        DataGridView9.Rows(0).Cells(0).Value = txt
                        ListBox4.Items.Add(Mid(txt, 1, 36))

                        If installningardxcluster(6) = "True" Then
                            Me.WindowState = FormWindowState.Normal
                            Me.Show()
                            TabControl1.SelectedTab = Callfilter
                        End If

                        If installningardxcluster(7) = "True" Then
                            Larmdx()
                        End If
                        Button15.Visible = True
                        If Mid(filtercallband(tr, 19), 1, 1) = "+" Then
                            If filtercallband(tr, 21) = True Then
                                Form13.TextBox1.Text = "***** LARM PRIO1 spot *****  " & txt & "  " & frq
                                Form13.Visible = True
                                Form13.TopMost = True
                                Larmtegetcall()
                            End If
                            If smtp(7) = True And filtercallband(tr, 17) <> "" Then
                                ' Only the exact-match branch writes a syslog entry before
                                ' sending. The tags ...3 and ...4 tell SMS apart from mail.
                                Form11.sparasyslog("kollafiltercallband3:   " & filtercallband(tr, 17) & "  " & filtercallband(tr, 18) & "" & filtercallband(tr, 19) & " " & txt & "  " & frq & "    bbandakt " & band)
                                If filtercallband(tr, 21) = True Then
                                    sendsms(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), " ***** PRIO 1 *****" & txt, frq)
                                Else
                                    sendsms(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), txt, frq)
                                End If
                            End If
                        Else
                            If filtercallband(tr, 21) = True Then
                                Form13.TextBox1.Text = "***** LARM PRIO1 spot *****  " & txt & "  " & frq
                                Form13.Visible = True
                                Form13.TopMost = True
                                Larmtegetcall()
                            End If
                            If smtp(7) = True And filtercallband(tr, 17) <> "" Then
                                Form11.sparasyslog("kollafiltercallband4:   " & filtercallband(tr, 17) & "  " & filtercallband(tr, 18) & "" & filtercallband(tr, 19) & " " & txt & "  " & frq & "    bbandakt " & band)
                                If filtercallband(tr, 21) = True Then
                                    sendmailcallband(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), " ***** PRIO 1 *****" & txt, frq)
                                Else
                                    sendmailcallband(filtercallband(tr, 17), filtercallband(tr, 18), filtercallband(tr, 19), txt, frq)
                                End If
                            Else

                            End If
                        End If

                        Exit Sub
                    End If
                End If
            Next
            ' This runs only when no row matched. It drops the oldest entries at index 0 until 17
            ' remain.
            While ListBox4.Items.Count > 17
                ListBox4.Items.RemoveAt(0)
            End While

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same prefix-or-exact pattern rules as the callsign filter, against
    ''' Globala.gridfilter rows 1 through gridfilternr. There is no band check and no alerting: the
    ''' first match only sets gridfiltertraff, calls rotate13 and writes the text into row 0 of
    ''' DataGridView13.
    ''' </summary>
    Sub kollafiltergrid(ByVal grid, ByVal txt)
        Try
            Dim tr As Integer
            Dim h As Integer

            For tr = 1 To gridfilternr
                h = InStr(Trim(Globala.gridfilter(tr)), "*")
                If h > 1 Then
                    If Mid(Trim(Globala.gridfilter(tr)), 1, h - 1) = Mid(Trim(grid), 1, h - 1) Then
                        gridfiltertraff = 1
                        rotate13()
                        DataGridView13.Rows(0).Cells(0).Value = txt
                        Exit For
                    End If
                Else
                    If Trim(Globala.gridfilter(tr)) = Trim(grid) Then
                        gridfiltertraff = 1
                        rotate13()
                        DataGridView13.Rows(0).Cells(0).Value = txt
                        Exit For
                    End If
                End If
            Next
        Catch
        End Try
    End Sub

    Private Sub DataGridView9_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView9.CellContentClick

    End Sub
    Private Sub Button11_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Each Larm routine plays an embedded sound in the background, so the call returns without
    ''' waiting. A playback error jumps straight to the end label and is ignored.
    ''' </summary>
    Sub Larmdx()
        On Error GoTo l0
        My.Computer.Audio.Play(My.Resources.ding, AudioPlayMode.Background)
l0:
    End Sub
    Sub Larmtalkchat()
        On Error GoTo l0
        My.Computer.Audio.Play(My.Resources.amb, AudioPlayMode.Background)
l0:
    End Sub
    Sub Larmtegetcall()
        On Error GoTo l0
        My.Computer.Audio.Play(My.Resources.stort, AudioPlayMode.Background)
l0:
    End Sub
    Sub Larm2_6m()
        On Error GoTo l0
        My.Computer.Audio.Play(My.Resources.Air_Horn_com, AudioPlayMode.Background)
l0:
    End Sub
    Private Sub Button11_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selecting the new last item brings it into view. Setting the index back to -1 then
        ' clears the highlight.
        ListBox2.Items.Add(Now & "  " & "AAA")
        ListBox2.SelectedIndex = ListBox2.Items.Count - 1
        ListBox2.SelectedIndex = -1
    End Sub
    Private Sub Button11_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0).Style.BackColor =
      Color.BurlyWood
    End Sub
    Private Sub DataGridView2_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentDoubleClick
    End Sub
    Private Sub DataGridView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.DoubleClick
        Dim frekvens As String
        ' CurrentRow is Nothing when the grid has no current row, and then nothing is sent.
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        ' The current row's column 2 holds the frequency. It is trimmed and handed to
        ' Form11.sendradio.
        Dim i As Integer = DataGridView2.CurrentRow.Index

        frekvens = Trim(DataGridView2.Rows(i).Cells(2).Value)

        Form11.sendradio(frekvens)
    End Sub
    Private Sub DataGridView9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView9.DoubleClick

    End Sub

    Public Sub sparablockfilter(ByVal ut)
        Try
            Dim oWrite As System.IO.StreamWriter
            ' The second argument True opens callfilter.txt under path1 for appending, so each
            ' call adds one line to the end. Any I/O error is caught and the line is lost
            ' silently.
            oWrite = My.Computer.FileSystem.OpenTextFileWriter(path1 & "callfilter.txt", True)
            oWrite.WriteLine(ut)
            oWrite.Close()
        Catch

        End Try
    End Sub
    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

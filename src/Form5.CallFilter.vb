' Decides whether a spotted call sign is suppressed or highlighted, and raises the alerts for a
' hit. kollafiltercall first finds the band-plan segments that hold the spot frequency and takes
' the emission type of the last one. It leaves at once if the call is blocked inside such a
' segment. It then tests the call against the filter patterns in order, and the first match does
' several things: it calls rotate9(), writes the spot into the top row of DataGridView9, logs it
' to ListBox4, and may restore the form, sound an alarm or send mail, depending on settings. Any
' runtime error jumps to the end label, and the spot is dropped silently.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    Sub kollafiltercall(ByVal cal, ByVal txt, ByVal frq)
        On Error GoTo L9
        Dim i, u, t, ccc, stjarnpos, calllangd, mincall, suffixlangd As Integer
        Dim emissionstyp As String = ""
        u = bandplannr
        t = 1
        While t <= u
            ' Both segment bounds are exclusive. A frequency exactly on an edge matches no
            ' segment, so emissionstyp stays empty and no block check runs.
            If Val(bandplan(t, 2)) < Val(frq) And Val(bandplan(t, 3)) > Val(frq) Then
                ' mincall is reused here as the count of blocked entries; further down it holds a
                ' start offset.
                mincall = callblockednr
                emissionstyp = bandplan(t, 4)
                i = 1
                While i <= mincall
                    ' A blocked entry counts only when its own frequency in column 2 falls
                    ' strictly inside the same segment as the spot, so blocking a call on one band
                    ' leaves it visible on others.
                    If Val(bandplan(t, 2)) < Val(callblocked(i, 2)) And Val(bandplan(t, 3)) > Val(callblocked(i, 2)) Then
                        If callblocked(i, 1) = cal Then Exit Sub
                    End If
                    i = i + 1
                End While

            End If
            t = t + 1
        End While


        ccc = filtercallnr

        i = 1
        ' The first matching pattern wins, and its index i also picks the fallback row color.
        While i <= ccc

            stjarnpos = InStr(Trim(filtercall(i)), "*")
            ' The star's position chooses the mode: position 1 means a suffix match, a later
            ' position means a prefix match, and no star means an exact match.
            If stjarnpos > 0 Then
                If stjarnpos = 1 Then
                    calllangd = Len(cal)
                    suffixlangd = Len(Trim(filtercall(i))) - 1
                    mincall = calllangd - suffixlangd
                    If mincall < 0 Then mincall = 0
                    If Mid(Trim(filtercall(i)), 2) = Mid(Trim(cal), mincall + 1) Then
                        ' callfiltertraff is set to 1 on a hit and is never reset in this method.
                        callfiltertraff = 1
                        rotate9()

                        ' ferg(i Mod 20) cycles the pattern index through 20 colors. The emission
                        ' type then overrides this color for CW, PHONE and DIGITAL, so the index
                        ' color shows only for other or empty types.
                        DataGridView9.Rows(0).Cells(0).Style.BackColor = ferg(i Mod 20)
                        Select Case emissionstyp
                            Case "CW"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Red
                            Case "PHONE"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Yellow
                            Case "DIGITAL"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Green
                        End Select

                        DataGridView9.Rows(0).Cells(0).Value = txt

                        ' The log entry keeps only the first 36 characters of txt.
                        ListBox4.Items.Add(Mid(txt, 1, 36))

                        ' Settings are compared as the text "True". Slot 6 restores the form and
                        ' shows the call-filter tab, and slot 7 sounds the alarm.
                        If installningardxcluster(6) = "True" Then
                            Me.WindowState = FormWindowState.Normal
                            Me.Show()
                            TabControl1.SelectedTab = Callfilter
                        End If
                        If installningardxcluster(7) = "True" Then
                            Larmdx()
                        End If

                        Button15.Visible = True

                        Exit Sub
                    End If



                Else
                    ' Only the stjarnpos-1 characters before the star are compared. Anything after
                    ' the star is ignored.
                    If Mid(Trim(filtercall(i)), 1, stjarnpos - 1) = Mid(Trim(cal), 1, stjarnpos - 1) Then
                        ' With pattern "SM5*" the star is at position 4, so any call starting with
                        ' "SM5" matches.
                        callfiltertraff = 1
                        rotate9()

                        DataGridView9.Rows(0).Cells(0).Style.BackColor = ferg(i Mod 20)
                        Select Case emissionstyp
                            Case "CW"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Red
                            Case "PHONE"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Yellow
                            Case "DIGITAL"
                                DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Green
                        End Select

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
                        ' Only the prefix branch sends mail, passing the spot text and the call.
                        If smtp(7) = True Then
                            Call sendmailport(txt, cal)
                        End If
                        Exit Sub
                    End If
                End If
            Else
                ' Without a star, the trimmed pattern must equal the whole trimmed call.
                If Trim(filtercall(i)) = Trim(CStr(cal)) Then
                    callfiltertraff = 1
                    rotate9()


                    DataGridView9.Rows(0).Cells(0).Style.BackColor = ferg(i Mod 20)
                    DataGridView9.Rows(0).Cells(0).Value = txt

                    Select Case emissionstyp
                        Case "CW"
                            DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Red
                        Case "PHONE"
                            DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Yellow
                        Case "DIGITAL"
                            DataGridView9.Rows(0).Cells(0).Style.BackColor = Color.Green
                    End Select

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

                    Exit Sub
                End If
            End If


            i = i + 1
        End While

        ' This keeps the 17 newest log lines by removing from the top. Every match path exits
        ' before this point, so trimming runs only for spots that matched no pattern.
        While ListBox4.Items.Count > 17
            ListBox4.Items.RemoveAt(0)
        End While
L9:
    End Sub


End Class

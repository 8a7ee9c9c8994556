' Jobs 4, 6, 7, 8, 9 and 16: DX spots are sorted, filtered, coloured and raise alarms.
Public Class FilterTests

    Private Shared Function Smtpfil(port As Integer, ParamArray flaggor() As String) As String()
        Return {"[smtp]"}.Concat(flaggor).Concat({"1=127.0.0.1", "2=" & port, "5=clusterm@test", "6=larm@test", "16=DX larm", "17=False"}).ToArray()
    End Function

    ''' <summary>
    ''' Feeds one spot per band and checks where each one lands: 50110.0 goes to DataGridView5 with
    ''' yellow text and shows Button14, 144300.0 goes to DataGridView4 in red with Button13,
    ''' 432200.0 goes to DataGridView10 with Button17 still hidden, 28450.0 goes to DataGridView12
    ''' and 14074.0 goes to DataGridView11.
    ''' </summary>
    <Fact>
    Public Sub Spots_SortIntoBandTabsWithPrefixColours()
        Ui.Kor(Sub()
                   Starta()
                   Rad(Dxrad("SM5AAA", "50110.0", "DL1ABC", "es"))
                   Assert.Equal(Color.Yellow, F5.DataGridView5.Rows(0).Cells(0).Style.ForeColor)
                   Assert.True(F5.Button14.Visible)
                   Rad(Dxrad("DL1ABC", "144300.0", "SM7XYZ", "tropo"))
                   Assert.Equal(Color.Red, F5.DataGridView4.Rows(0).Cells(0).Style.ForeColor)
                   Assert.True(F5.Button13.Visible)
                   Rad(Dxrad("DL1ABC", "432200.0", "G4ABC", "cw"))
                   Assert.Contains("G4ABC", CStr(F5.DataGridView10.Rows(0).Cells(0).Value))
                   Assert.False(F5.Button17.Visible)
                   Rad(Dxrad("DL1ABC", "28450.0", "SM3ABC", "ssb"))
                   Assert.Contains("SM3ABC", CStr(F5.DataGridView12.Rows(0).Cells(0).Value))
                   Assert.True(F5.Button18.Visible)
                   Rad(Dxrad("DL1ABC", "14074.0", "JA1XYZ", "ft8"))
                   Assert.Contains("JA1XYZ", CStr(F5.DataGridView11.Rows(0).Cells(0).Value))
                   ' RowCount - 2 reads the row before the terminal grid's last row, which is the
                   ' line just added when the grid keeps an empty new-row at the end. The terminal
                   ' colour follows the band: light gray for 14074.0, orange for 1296200.0 and
                   ' blue for 10368100.0.
                   Assert.Equal(Color.LightGray, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                   Rad(Dxrad("DL1ABC", "1296200.0", "OZ1ABC", "ssb"))
                   Assert.Equal(Color.Orange, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                   Rad(Dxrad("DL1ABC", "10368100.0", "SM6ABC", "nbfm"))
                   Assert.Equal(Color.Blue, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                   ' SM5TST is the call that Starta writes into contest475.ini, and a spot of it
                   ' turns its terminal row red.
                   Rad(Dxrad("DL1ABC", "7010.0", "SM5TST", "own call"))
                   Assert.Equal(Color.Red, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                   ' DataGridView2 puts the newest spot on top: row 0 is SM5TST, followed by
                   ' SM6ABC and OZ1ABC, and row 3 holds JA1XYZ from four spots earlier.
                   Assert.Equal("SM5TST", F5.DataGridView2.Rows(0).Cells(1).Value)
                   Assert.Equal("JA1XYZ", F5.DataGridView2.Rows(3).Cells(1).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' With key 15 of installningardxcluster.ini set to True, the 14074.5 spot still reaches
    ''' DataGridView11, but the first row of DataGridView2 holds no call, so the spot stays out of
    ''' the general spot list.
    ''' </summary>
    <Fact>
    Public Sub Spots_FT8OnlyToDigitalWhenSet()
        Ui.Kor(Sub()
                   Fil("installningardxcluster.ini", "[Settings]", "15=True")
                   Starta()
                   Rad(Dxrad("DL1ABC", "14074.5", "JA1XYZ", "cq"))
                   Assert.Contains("JA1XYZ", CStr(F5.DataGridView11.Rows(0).Cells(0).Value))
                   Assert.Null(F5.DataGridView2.Rows(0).Cells(1).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' Key 10 of filterdxcluster.ini lets the 14025.0 spot through and holds back the 18080.0 one.
    ''' Only the passing spot lands in DataGridView8, gives one ListBox5 entry and shows Button16,
    ''' and with smtp key 8 set it is mailed to the address under key 6.
    ''' </summary>
    <Fact>
    Public Sub BandFilter_ShowsSpotAndMails()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       Fil("filterdxcluster.ini", "[Filter]", "10=True")
                       Fil("smtp.ini", Smtpfil(smtp.Port, "8=True"))
                       Starta()
                       ' The 17 m spot is fed first, so if it got through it would sit in row 1
                       ' below JA2XYZ, which the second assertion rules out.
                       Rad(Dxrad("DL1ABC", "18080.0", "JA1XYZ", "17 m"), Dxrad("DL1ABC", "14025.0", "JA2XYZ", "20 m"))
                       Assert.Contains("JA2XYZ", CStr(F5.DataGridView8.Rows(0).Cells(0).Value))
                       Assert.DoesNotContain("JA1XYZ", CStr(F5.DataGridView8.Rows(1).Cells(0).Value))
                       Assert.Equal(1, F5.ListBox5.Items.Count)
                       Assert.True(F5.Button16.Visible)
                       ' The Using block keeps the receiver listening until the mail has been
                       ' awaited, and Dispose stops it afterwards.
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("larm@test", brev)
                       Assert.Contains("JA2XYZ", brev)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' With smtp key 12 set, a band-filter hit on a call starting with SM is mailed with an urgent
    ''' Priority header; the check ignores case.
    ''' </summary>
    <Fact>
    Public Sub BandFilter_SmPrefixMailIsHighPriority()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       Fil("filterdxcluster.ini", "[Filter]", "10=True")
                       Fil("smtp.ini", Smtpfil(smtp.Port, "12=True"))
                       Starta()
                       Rad(Dxrad("DL1ABC", "14025.0", "SM2XYZ", "20 m"))
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("SM2XYZ", brev)
                       Assert.Contains("Priority: urgent", brev, StringComparison.OrdinalIgnoreCase)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' filtercall.txt holds a prefix pattern, a suffix pattern and an exact call, and F11.ListBox1
    ''' lists all three once Starta has read the file. callfilter.txt holds one call;frequency line
    ''' that blocks JA1BLK.
    ''' </summary>
    <Fact>
    Public Sub CallFilter_PatternsHitAndBlockListSuppresses()
        Ui.Kor(Sub()
                   Fil("filtercall.txt", "JA1*", "*/P", "SM7XYZ")
                   Fil("callfilter.txt", "JA1BLK;14010.0")
                   Starta()
                   Assert.Equal(3, F11.ListBox1.Items.Count)
                   ' JA1XYZ matches JA1*, so its DataGridView9 row is red, Button15 shows and its
                   ' terminal row is IndianRed.
                   Rad(Dxrad("DL1ABC", "14025.0", "JA1XYZ", "prefix"))
                   Assert.Contains("JA1XYZ", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
                   Assert.Equal(Color.Red, F5.DataGridView9.Rows(0).Cells(0).Style.BackColor)
                   Assert.True(F5.Button15.Visible)
                   Assert.Equal(Color.IndianRed, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                   Rad(Dxrad("DL1ABC", "14200.0", "OH1ABC/P", "suffix"), Dxrad("DL1ABC", "7100.0", "SM7XYZ", "exact"))
                   Assert.Contains("SM7XYZ", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
                   Assert.Contains("OH1ABC/P", CStr(F5.DataGridView9.Rows(1).Cells(0).Value))
                   ' JA1BLK matches JA1* but is blocked, even though its frequency, 14020.0,
                   ' differs from the 14010.0 in callfilter.txt. SM7XY matches nothing because an
                   ' entry without a wildcard needs the whole call. Row 0 stays SM7XYZ, and
                   ' ListBox4 ends with three items, one for each earlier hit.
                   Rad(Dxrad("DL1ABC", "14020.0", "JA1BLK", "blocked"), Dxrad("DL1ABC", "14200.0", "SM7XY", "no"))
                   Assert.Contains("SM7XYZ", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
                   Assert.Equal(3, F5.ListBox4.Items.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Double-clicking a DataGridView9 row blocks that call: the line "JA1XYZ;14025.0" goes to
    ''' callfilter.txt and callblocked(1, 1) gets the call. The same event on DataGridView11 writes
    ''' no file.
    ''' </summary>
    <Fact>
    Public Sub CallFilter_DoubleClickOnCallfilterRowBlocksCall()
        Ui.Kor(Sub()
                   Fil("filtercall.txt", "JA1XYZ")
                   Starta()
                   Rad(Dxrad("DL1ABC", "14025.0", "JA1XYZ", "cw"))
                   ' Makes the JA1XYZ row the current cell, and that is the row the double-click
                   ' turns into the callfilter.txt line.
                   F5.DataGridView9.CurrentCell = F5.DataGridView9.Rows(0).Cells(0)
                   ' Arms the answering timer before the events, because the dialog opened by the
                   ' handler blocks the Hoj call until it is answered. The timer keeps polling
                   ' until the first modal form appears.
                   SvaraDialog()
                   Hoj(F5.DataGridView11, EventArgs.Empty, "DoubleClick")
                   Assert.False(File.Exists(path1 & "callfilter.txt"))
                   Hoj(F5.DataGridView9, EventArgs.Empty, "DoubleClick")
                   Assert.Equal({"JA1XYZ;14025.0"}, File.ReadAllLines(path1 & "callfilter.txt"))
                   Assert.Equal("JA1XYZ", callblocked(1, 1))
                   ' A new JA1XYZ spot at 14030.0, a different frequency from the stored 14025.0,
                   ' now gives a row that starts with dashes instead of the call.
                   Rad(Dxrad("DL1ABC", "14030.0", "JA1XYZ", "again"))
                   Assert.StartsWith("-----", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub CallBandFilter_PrioHitRaisesAlarmAndMails()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       ' Range(2, 15) yields k = 2 to 16, so the band list has 15 flags and only
                       ' the tenth one, for k = 11, is True.
                       Dim band As String = String.Join(",", Enumerable.Range(2, 15).Select(Function(k) If(k = 11, "True", "False")))
                       ' The call.txt line holds the call, the 15 band flags, two addresses with
                       ' dx@test first, the text Larm, an empty field and True.
                       Fil("Clustermail\call.txt", "JA1XYZ," & band & ",dx@test,clusterm@test,Larm,,True")
                       Fil("smtp.ini", Smtpfil(smtp.Port, "7=True", "17=True"))
                       Starta()
                       ' The 7010.0 spot gives no DataGridView9 row. The 14074.0 spot does pass:
                       ' it colours its terminal row IndianRed and opens Form13 showing PRIO1.
                       Rad(Dxrad("DL1ABC", "7010.0", "JA1XYZ", "40 m"))
                       Assert.Null(F5.DataGridView9.Rows(0).Cells(0).Value)
                       Rad(Dxrad("DL1ABC", "14074.0", "JA1XYZ", "<b>20 m</b>"))
                       Assert.Contains("JA1XYZ", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
                       Assert.Equal(Color.IndianRed, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
                       Assert.True(Clusterm.My.MyProject.Forms.Form13.Visible)
                       Assert.Contains("PRIO1", Clusterm.My.MyProject.Forms.Form13.TextBox1.Text)
                       ' The mail goes to dx@test as HTML marked PRIO 1, and the raw <b> tag from
                       ' the spot's comment does not appear in it.
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("dx@test", brev)
                       Assert.Contains("PRIO 1", brev)
                       Assert.Contains("<html>", brev)
                       Assert.DoesNotContain("<b>20", brev)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Here every band flag is True and SM* matches SM7XYZ. With a field starting with + and a
    ''' final False, Form13 stays hidden and the mail goes to the address in the call.txt line.
    ''' </summary>
    <Fact>
    Public Sub CallBandFilter_PlusSubjectSendsSms()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       Dim band As String = String.Join(",", Enumerable.Range(2, 15).Select(Function(k) "True"))
                       Fil("Clustermail\call.txt", "SM*," & band & ",46701234567@sms.test,clusterm@test,+46701234567,,False")
                       Fil("smtp.ini", Smtpfil(smtp.Port, "7=True"))
                       Starta()
                       Rad(Dxrad("DL1ABC", "3520.0", "SM7XYZ", "80 m"))
                       Assert.False(Clusterm.My.MyProject.Forms.Form13.Visible)
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("46701234567@sms.test", brev)
                       Assert.Contains("SM7XYZ", brev)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' gridfilter.ini holds a wildcard locator pattern and an exact one. JO89 matches neither, so
    ''' DataGridView13 stays empty, while JO65 matches JO6*.
    ''' </summary>
    <Fact>
    Public Sub GridFilter_HitShowsRowAndButton20()
        Ui.Kor(Sub()
                   Fil("gridfilter.ini", "[Grid]", "1=JO6*", "2=KP03")
                   Starta()
                   Rad(Dxrad("SM5AAA", "144300.0", "SM7XYZ", "tropo", "JO89"))
                   Assert.Null(F5.DataGridView13.Rows(0).Cells(0).Value)
                   Rad(Dxrad("SM5AAA", "144300.0", "SM7XYZ", "tropo", "JO65"))
                   Assert.Contains("SM7XYZ", CStr(F5.DataGridView13.Rows(0).Cells(0).Value))
                   ' Button20 is polled for up to three seconds while messages and timers run,
                   ' rather than checked only once.
                   Assert.True(Vanta(Function() F5.Button20.Visible, 3000))
                   Assert.Equal(0, gridfiltertraff)
                   ' Selecting tab 15 hides Button20 again.
                   F5.TabControl1.SelectedIndex = 15
                   Assert.False(F5.Button20.Visible)
                   ' Answers the dialog that the Delete key opens on F11.ListBox4; afterwards the
                   ' list holds two items.
                   SvaraDialog()
                   Hoj(F11.ListBox4, New KeyEventArgs(Keys.Delete), "KeyDown")
                   Assert.Equal(2, F11.ListBox4.Items.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' With key 19 set, Timer9 runs instead of Timer4. Rad only waits for inn to empty, so it works
    ''' with either timer.
    ''' </summary>
    <Fact>
    Public Sub Ve7cc_CC11SpotReachesSpotGrid()
        Ui.Kor(Sub()
                   Fil("installningardxcluster.ini", "[Settings]", "19=True")
                   Fil("filtercall.txt", "JA1XYZ")
                   Starta()
                   Assert.True(F5.Timer9.Enabled)
                   Assert.False(F5.Timer4.Enabled)
                   ' The CC11 line holds frequency, call, date, time, comment and spotter
                   ' separated by ^. DataGridView2 shows them as time, call, frequency, comment
                   ' and spotter, and the "To ALL" line ends up in DataGridView3.
                   Rad("CC11^14025.0^JA1XYZ^15-Dec-2026^1234Z^cq dx^SM5AAA", "To ALL de SM5AAA: hello")
                   Assert.Equal({"1234Z", "JA1XYZ", "14025.0", "cq dx", "SM5AAA"}, Enumerable.Range(0, 5).Select(Function(k) CStr(F5.DataGridView2.Rows(0).Cells(k).Value)))
                   ' JA1XYZ is also listed in filtercall.txt, so the CC11 spot reaches the
                   ' call-filter grid as well.
                   Assert.Contains("JA1XYZ", CStr(F5.DataGridView9.Rows(0).Cells(0).Value))
                   Assert.Contains("hello", CStr(F5.DataGridView3.Rows(0).Cells(0).Value))
               End Sub)
    End Sub
End Class

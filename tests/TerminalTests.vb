' Jobs 3, 5, 11 and 15: the terminal, other line kinds, quick commands, keys and clock.
Public Class TerminalTests

    <Fact>
    Public Sub Terminal_EnterSendsAndUpDownWalkHistory()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Ansluten(nod)
                       For Each kommando As String In {"sh/dx", "sh/wwv"}
                           F5.TextBox1.Text = kommando
                           ' Each command is awaited at the node before the next is typed, so the
                           ' history holds sh/dx and then sh/wwv.
                           Hoj(F5.TextBox1, New KeyPressEventArgs(Chr(13)), "KeyPress")
                           Assert.NotNull(nod.VantaRad(Function(r) r = kommando))
                       Next
                       Assert.Equal("", F5.TextBox1.Text)
                       ' Sending has emptied TextBox1. Up then walks back from the newest entry
                       ' (sh/wwv, then sh/dx), and Down moves forward again.
                       Hoj(F5.TextBox1, New KeyEventArgs(Keys.Up), "KeyDown")
                       Assert.Equal("sh/wwv", F5.TextBox1.Text)
                       Hoj(F5.TextBox1, New KeyEventArgs(Keys.Up), "KeyDown")
                       Assert.Equal("sh/dx", F5.TextBox1.Text)
                       Hoj(F5.TextBox1, New KeyEventArgs(Keys.Down), "KeyDown")
                       Assert.Equal("sh/wwv", F5.TextBox1.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Lines_AnnouncementWcyTalkLoginAndMailGoToTheirPlaces()
        Ui.Kor(Sub()
                   Fil("installningardxcluster.ini", "[Settings]", "18=True")
                   Starta()
                   ' The announcement must land in DataGridView3. WWV and WCY both go to
                   ' DataGridView7, with WWV on row 0 although it was the last line given.
                   Rad("To ALL de SM5AAA: contest i helgen", "WCY de DK0WCY-1 <12> : K=3 expK=0 A=8", "WWV de W1AW <15>:   SFI=150, A=5, K=2")
                   Assert.Contains("contest", CStr(F5.DataGridView3.Rows(0).Cells(0).Value))
                   Assert.Equal(Color.LightSeaGreen, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 4).Cells(0).Style.BackColor)
                   Assert.StartsWith("WWV", CStr(F5.DataGridView7.Rows(0).Cells(0).Value))
                   Assert.StartsWith("WCY", CStr(F5.DataGridView7.Rows(1).Cells(0).Value))
                   Rad("SM5TST de SM5AAA: hej hej")
                   Assert.Equal(1, F5.ListBox1.Items.Count)
                   Assert.Same(F5.talk, F5.TabControl1.SelectedTab)
                   ' DataGridView6 puts the newest event on row 0, and its calls carry a trailing
                   ' space. loginstat.txt must count SM6ABC's two logins as 2.
                   Rad("User SM6ABC has logged in", "User SM6ABC has logged in", "User SM7ABC has logged out")
                   Assert.Equal("SM7ABC ", F5.DataGridView6.Rows(0).Cells(1).Value)
                   Assert.Equal("logged out", F5.DataGridView6.Rows(0).Cells(2).Value)
                   Assert.Equal("SM6ABC ", F5.DataGridView6.Rows(1).Cells(1).Value)
                   Assert.StartsWith("SM6ABC,2,", File.ReadAllText(path1 & "loginlogg\loginstat.txt"))
                   Dim kultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   ' One login is handled under en-US, and the earlier culture is restored in
                   ' Finally. The day's log must then hold 3 lines after three logged-in lines and
                   ' one logged-out line.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Try
                       Rad("User SM8ABC has logged in")
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = kultur
                   End Try
                   Assert.Equal(3, File.ReadAllLines(path1 & "loginlogg\logdat\" & Date.Now.ToString("yyyy-MM-dd") & ".txt").Length)
                   Rad("New mail has arrived for you")
                   Assert.Equal(Color.Yellow, F5.DataGridView1.Rows(F5.DataGridView1.RowCount - 2).Cells(0).Style.BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub Chat_PresenceAndVersionRepliesInGroup475()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Ansluten(nod)
                       ' RC40 must be answered with RC41, and RC44 with an RC45 line that carries
                       ' the Clusterm version text.
                       Rad("475 de SM5AAA: RC40")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "chat 475 RC41"))
                       Rad("475 de SM5AAA: RC44")
                       Assert.NotNull(nod.VantaRad(Function(r) r.StartsWith("chat 475 RC45 ") And r.Contains("Clusterm V")))
                       ' Incoming RC41 and RC45 lines go to ListBox3, giving 3 items in all, and
                       ' must not touch ListBox2. Only the ordinary message adds to ListBox2 and
                       ' selects the chat tab.
                       Rad("475 de SM6BBB: RC41 12:00", "475 de SM6BBB: RC45 Clusterm V 1.0")
                       Assert.True(3 = F5.ListBox3.Items.Count, String.Join("|", F5.ListBox3.Items.Cast(Of Object)))
                       Assert.Contains("SM6BBB är påloggad", CStr(F5.ListBox3.Items(1)))
                       Assert.Contains("SM6BBB Version", CStr(F5.ListBox3.Items(2)))
                       Assert.Equal(0, F5.ListBox2.Items.Count)
                       Rad("475 de SM6BBB: hej allihop")
                       Assert.Equal(1, F5.ListBox2.Items.Count)
                       Assert.Same(F5.chat, F5.TabControl1.SelectedTab)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickCommands_SendRelabelSaveAndReadBack()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Ansluten(nod)
                       Klicka(F5.Button3)
                       ' Button3 sends its own caption as the command and must bring the Terminal
                       ' tab forward.
                       Assert.NotNull(nod.VantaRad(Function(r) r = F5.Button3.Text))
                       Assert.Same(F5.Terminal, F5.TabControl1.SelectedTab)
                       SvaraDialog("sh/dx 20")
                       ' A right-button MouseDown relabels Button5 with the text handed to
                       ' SvaraDialog and sends nothing. A later click sends the new label.
                       Hoj(F5.Button5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0), "MouseDown")
                       Assert.Equal("sh/dx 20", F5.Button5.Text)
                       Assert.Empty(nod.Mottaget())
                       Klicka(F5.Button5)
                       Assert.NotNull(nod.VantaRad(Function(r) r = "sh/dx 20"))
                       Klicka(F5.Button2)
                       Assert.True(F5.Panel1.Visible)
                       ' Button26 on Panel1 must send chat 475 RC44 and hide the panel again.
                       Klicka(F5.Button26)
                       Assert.NotNull(nod.VantaRad(Function(r) r = "chat 475 RC44"))
                       Assert.False(F5.Panel1.Visible)
                   End Using
                   ' Form5 is dropped and the program started again, so after Activated the
                   ' relabelled Button5 must come back from saved state.
                   Clusterm.My.MyProject.Forms.Form5 = Nothing
                   Starta()
                   Hoj(F5, EventArgs.Empty, "Activated")
                   Assert.Equal("sh/dx 20", F5.Button5.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Keys_PickTabsAndAlertButtonsHide()
        Ui.Kor(Sub()
                   Starta()
                   ' tangent calls Form5's non-public ProcessCmdKey through reflection with an
                   ' empty Message. Its Boolean result shows whether the key was handled, which is
                   ' why A gives False.
                   Dim tangent = Function(k As Keys) CBool(GetType(Form5).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F5, {New Message(), k}))
                   Assert.True(tangent(Keys.F3))
                   Assert.Same(F5.ann, F5.TabControl1.SelectedTab)
                   Assert.True(tangent(Keys.F12))
                   Assert.Same(F5.Bandfilter, F5.TabControl1.SelectedTab)
                   Assert.True(tangent(Keys.F2 Or Keys.Control))
                   Assert.Same(F5.Digital, F5.TabControl1.SelectedTab)
                   Assert.False(tangent(Keys.A))
                   Rad(Dxrad("SM5AAA", "144300.0", "DL1ABC", "tropo"), Dxrad("SM5AAA", "50100.0", "DL1ABC", "es"))
                   Assert.True(F5.Button13.Visible And F5.Button14.Visible)
                   ' F8 must hide Button13 alone, and a click on Button14 hides that button.
                   tangent(Keys.F8)
                   Assert.False(F5.Button13.Visible)
                   Klicka(F5.Button14)
                   Assert.False(F5.Button14.Visible)
                   ' Only the first five characters of CStr(TimeOfDay) are compared, so seconds
                   ' never matter. Label6 gets up to 2500 as Vanta's limit to show it.
                   Assert.True(Vanta(Function() F5.Label6.Text.StartsWith("Local " & CStr(TimeOfDay).Substring(0, 5)), 2500))
               End Sub)
    End Sub
End Class

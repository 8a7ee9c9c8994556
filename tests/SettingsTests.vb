' Jobs 6, 8, 9, 10 and 13: the settings window saves and reads back, test mail, band plan,
' login statistics and the call/band filter's list.
Public Class SettingsTests

    <Fact>
    Public Sub Settings_SavedAndReadBack()
        Ui.Kor(Sub()
                   Starta()
                   Klicka(F5.InställningarToolStripMenuItem1)
                   Assert.True(F11.Visible)
                   F11.TextBox16.Text = "35"
                   F11.TextBox1.Text = "3"
                   F11.CheckBox43.Checked = True
                   Klicka(F11.Button1)
                   Assert.False(F11.Visible)
                   ' TextBox1 was given 3 but must read 6 after Button1. Saving therefore replaces
                   ' that value, and this assertion pins the replacement.
                   Assert.Equal("6", F11.TextBox1.Text)
                   F11.CheckBox12.Checked = True
                   Klicka(F11.Button3)
                   F11.TextBox28.Text = "jo65"
                   ' The grid filter is typed in lower case and entered with an Enter KeyDown. It
                   ' must read back upper-cased as the only entry, at index 1, with gridfilternr
                   ' equal to 1.
                   Hoj(F11.TextBox28, New KeyEventArgs(Keys.Enter), "KeyDown")
                   Klicka(F11.Button23)
                   ' Form11 is set to Nothing and the first 23 and 17 elements of the two arrays
                   ' are cleared. This way the values checked below can only come from the three
                   ' read calls that follow.
                   Clusterm.My.MyProject.Forms.Form11 = Nothing
                   Array.Clear(installningardxcluster, 0, 23)
                   Array.Clear(band, 0, 17)
                   F11.lesinstallningar()
                   F11.lesfilter()
                   F11.lesgridfilter()
                   Assert.Equal("35", F11.TextBox16.Text)
                   Assert.True(F11.CheckBox43.Checked)
                   Assert.True(F11.CheckBox12.Checked)
                   ' CheckBox11 was never touched and must stay unchecked after reading back.
                   Assert.False(F11.CheckBox11.Checked)
                   Assert.Equal(1, gridfilternr)
                   Assert.Equal("JO65", gridfilter(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Smtp_SavedReadBackAndTestMailSent()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       Starta()
                       F11.TextBox18.Text = "127.0.0.1"
                       F11.TextBox19.Text = CStr(smtp.Port)
                       F11.TextBox22.Text = "clusterm@test"
                       F11.TextBox23.Text = "larm@test"
                       F11.TextBox25.Text = "DX larm"
                       F11.CheckBox33.Checked = True
                       Klicka(F11.Button16)
                       Clusterm.My.MyProject.Forms.Form11 = Nothing
                       ' The first 51 elements of Globala.smtp are cleared and Form11 is dropped.
                       ' TextBox18, TextBox25 and CheckBox33 must then be refilled by lessmtp from
                       ' what Button16 saved.
                       Array.Clear(Globala.smtp, 0, 51)
                       F11.lessmtp()
                       Assert.Equal("127.0.0.1", F11.TextBox18.Text)
                       Assert.Equal("DX larm", F11.TextBox25.Text)
                       Assert.True(F11.CheckBox33.Checked)
                       ' Button17 must mail the saved address. The Subject comes from TextBox25,
                       ' and the body must contain TEST SPOT.
                       Klicka(F11.Button17)
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("To: larm@test", brev)
                       Assert.Contains("Subject: DX larm", brev)
                       Assert.Contains("TEST SPOT", brev)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub BandPlanList_LoginStatisticsSortLetterListAndColourList()
        Ui.Kor(Sub()
                   ' The three lines carry counts 2, 7 and 4, and the third has no time field, so
                   ' the sort below must handle both line shapes.
                   Fil("loginlogg\loginstat.txt", "SM5AAA,2,2026-12-01 10:00:00", "SM6BBB,7,2026-12-02 10:00:00", "SM7CCC,4")
                   Starta()
                   Klicka(F11.Button10)
                   ' ListBox3 must hold one row per bandplan entry, with the five columns
                   ' separated by two spaces, as in the 20m row.
                   Assert.Equal(bandplannr, F11.ListBox3.Items.Count)
                   Assert.Contains("  20m  14000  14070  CW  CW", F11.ListBox3.Items.Cast(Of String))
                   Assert.Equal(3, loginstatnr)
                   Klicka(F11.Button21)
                   ' Button21 rewrites loginstat.txt in falling order of the count field (7, 4, 2)
                   ' and leaves each line's text as it was.
                   Assert.Equal({"SM6BBB,7,2026-12-02 10:00:00", "SM7CCC,4", "SM5AAA,2,2026-12-01 10:00:00"}, File.ReadAllLines(path1 & "loginlogg\loginstat.txt"))
                   Klicka(F11.Button22)
                   Dim bokstav As Form8 = Clusterm.My.MyProject.Forms.Form8
                   Assert.True(bokstav.Visible)
                   Assert.Equal(3, bokstav.ListBox1.Items.Count)
                   ' The call is padded with spaces to 15 characters before the tab and the count.
                   ' SM6BBB, the highest count, is the top row, and loginstatbokstav.txt gets one
                   ' line per entry.
                   Assert.StartsWith("SM6BBB         " & vbTab & "7", CStr(bokstav.ListBox1.Items(0)))
                   Assert.Equal(3, File.ReadAllLines(path1 & "loginlogg\loginstatbokstav.txt").Length)
                   Klicka(F11.Button24)
                   F11.ListBox5.SelectedIndex = 0
                   Klicka(F11.ListBox5)
                   Assert.Equal(Color.Aqua, F11.PictureBox1.BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub CallBandList_AddUpdateExpireAndDelete()
        Ui.Kor(Sub()
                   Starta()
                   F11.TextBox29.Text = "sm7abc"
                   F11.CheckBox55.Checked = True
                   F11.TextBox30.Text = "dx@test"
                   ' Across the three list checks, the parentheses appear only while the stored
                   ' date is in the past. The !!! prefix appears only on entries saved with
                   ' CheckBox61 checked.
                   F11.DateTimePicker1.Value = New Date(2020, 1, 1)
                   F11.CheckBox61.Checked = True
                   Klicka(F11.Button26)
                   Dim rad As String = File.ReadAllLines(path1 & "Clustermail\call.txt").Single()
                   ' The saved line is the upper-cased call followed by True/False flags. With
                   ' CheckBox55 checked the tenth flag is True, and the line ends in True while
                   ' CheckBox61 is checked.
                   Assert.StartsWith("SM7ABC,False,False,False,False,False,False,False,False,False,True,", rad)
                   Assert.EndsWith(",True", rad)
                   Assert.Equal({"!!!(((((SM7ABC)))))"}, F11.ListBox6.Items.Cast(Of String))
                   F11.ListBox6.SelectedIndex = 0
                   Klicka(F11.ListBox6)
                   Assert.Equal("SM7ABC", F11.TextBox29.Text)
                   Assert.Equal(Color.Red, F11.TextBox29.BackColor)
                   F11.CheckBox55.Checked = False
                   F11.CheckBox57.Checked = True
                   F11.DateTimePicker1.Value = New Date(2099, 1, 1)
                   Klicka(F11.Button26)
                   ' Saving the same call again must replace its line: Single throws if call.txt
                   ' now holds two lines. With CheckBox57 the twelfth flag is True.
                   rad = File.ReadAllLines(path1 & "Clustermail\call.txt").Single()
                   Assert.StartsWith("SM7ABC,False,False,False,False,False,False,False,False,False,False,False,True,", rad)
                   Assert.Equal({"!!!SM7ABC"}, F11.ListBox6.Items.Cast(Of String))
                   F11.TextBox29.Text = "dl1abc"
                   F11.TextBox32.Text = "DX, nytt land"
                   F11.CheckBox61.Checked = False
                   Klicka(F11.Button26)
                   Assert.Equal({"DL1ABC", "!!!SM7ABC"}, F11.ListBox6.Items.Cast(Of String))
                   F11.ListBox6.SelectedIndex = 0
                   Klicka(F11.ListBox6)
                   Assert.Equal("DL1ABC", F11.TextBox29.Text)
                   ' A comma typed in TextBox32 reads back as a semicolon, which keeps the
                   ' comma-separated line intact.
                   Assert.Equal("DX; nytt land", F11.TextBox32.Text)
                   F11.ListBox6.SelectedIndex = 1
                   ' SvaraDialog is called before the Delete KeyDown on the SM7ABC row. Afterwards
                   ' only DL1ABC may remain, both in call.txt and in ListBox6.
                   SvaraDialog()
                   Hoj(F11.ListBox6, New KeyEventArgs(Keys.Delete), "KeyDown")
                   Assert.StartsWith("DL1ABC,", File.ReadAllLines(path1 & "Clustermail\call.txt").Single())
                   Assert.Equal({"DL1ABC"}, F11.ListBox6.Items.Cast(Of String))
               End Sub)
    End Sub
End Class

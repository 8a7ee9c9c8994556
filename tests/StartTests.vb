' Jobs 1 and 2: start and connection to the node.
Public Class StartTests

    <Fact>
    Public Sub Start_ReadsSavedServerAndSettingsFiles()
        Ui.Kor(Sub()
                   ' With a server in keys 5 and 6, F11 must stay hidden and show those values.
                   ' The 30 rows expected in DataGridView1 match key 2 of
                   ' installningardxcluster.ini.
                   Fil("contest475.ini", "[Settings]", "5=node.test", "6=7301", "7=SM5TST")
                   Fil("installningardxcluster.ini", "[Settings]", "2=30", "4=10", "10=True")
                   F5.Show()
                   ' The checks wait until F5.Visible has turned False after Show.
                   Assert.True(Vanta(Function() Not F5.Visible))
                   Assert.Equal("node.test", F11.TextBox7.Text)
                   Assert.Equal("7301", F11.TextBox8.Text)
                   Assert.False(F11.Visible)
                   Assert.Equal(30, F5.DataGridView1.RowCount)
                   Assert.Equal(6, F5.DataGridView2.ColumnCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_WithoutServerOpensSettingsOnDefaultHost()
        Ui.Kor(Sub()
                   ' No contest475.ini is written here, so Show must leave F11 visible and preset
                   ' TextBox7 and TextBox8 to a default host and port 8000.
                   F5.Show()
                   Assert.True(F11.Visible)
                   Assert.Equal("cluster.dxnode.example", F11.TextBox7.Text)
                   Assert.Equal("8000", F11.TextBox8.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_ReadsBandPlan()
        Ui.Kor(Sub()
                   Fil("contest475.ini", "[Settings]", "5=node.test", "6=7301")
                   F5.Show()
                   Assert.True(bandplannr > 40)
                   ' bandplan is used from index 1, with the segment start in column 2. The row
                   ' whose start is 14000 must hold all five columns of the 20m CW segment.
                   Dim tjugo As Integer = Enumerable.Range(1, bandplannr).First(Function(n) bandplan(n, 2) = "14000")
                   Assert.Equal({"20m", "14000", "14070", "CW", "CW"}, Enumerable.Range(1, 5).Select(Function(k) bandplan(tjugo, k)))
               End Sub)
    End Sub

    <Fact>
    Public Sub Connect_LogsInAndShowsSpot()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       ' Key 4 is empty, so after the call the node must get the join and set
                       ' commands straight away, plus the sh/dx 5 line from loginscript.txt.
                       Fil("contest475.ini", "[Settings]", "4=", "5=127.0.0.1", "6=" & nod.Port, "7=SM5TST")
                       Fil("loginscript.txt", "sh/dx 5")
                       F5.Show()
                       Klicka(F5.Button1)
                       nod.Skicka("login: ")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "SM5TST"))
                       Dim efter As List(Of String) = nod.Mottaget()
                       Assert.Contains("JOIN 475", efter)
                       Assert.Contains("set/nobeep", efter)
                       Assert.Contains("sh/dx 5", efter)
                       Assert.Contains("chat 475 RC42", efter)
                       Assert.Contains("unset/login", efter)
                       Dim spot As String = Dxrad("SM5AAA", "14025.0", "JA1XYZ", "cq dx")
                       nod.Skicka(spot & vbCrLf)
                       ' The Dxrad fields land in DataGridView2 row 0: the spotted call in column
                       ' 1, the frequency in column 2 and the spotter in column 4. The raw line
                       ' must also appear in Terminalrader.
                       Assert.True(Vanta(Function() CStr(F5.DataGridView2.Rows(0).Cells(1).Value) = "JA1XYZ"))
                       Assert.Equal("14025.0", F5.DataGridView2.Rows(0).Cells(2).Value)
                       Assert.Equal("SM5AAA", F5.DataGridView2.Rows(0).Cells(4).Value)
                       Assert.Contains(spot, Terminalrader())
                       Klicka(F5.Button1)
                       ' A second Button1 click must close the first connection and open a second
                       ' one, which again answers the login prompt with the call.
                       Assert.True(Vanta(Function() nod.Stangda = 1 And nod.Anslutningar = 2))
                       nod.Skicka("login: ")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "SM5TST"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Connect_SendsPasswordWhenAsked()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Fil("contest475.ini", "[Settings]", "4=hemligt", "5=127.0.0.1", "6=" & nod.Port, "7=SM5TST")
                       ' With a password in key 4, the join and set commands must wait until the
                       ' node sends the password prompt. Here set/login and set/ve7cc are
                       ' expected, where the first connect test saw unset/login.
                       Fil("installningardxcluster.ini", "[Settings]", "9=True", "19=True")
                       F5.Show()
                       Klicka(F5.Button1)
                       nod.Skicka("login: ")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "SM5TST"))
                       Assert.DoesNotContain("JOIN 475", nod.Mottaget())
                       nod.Skicka("password: ")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "hemligt"))
                       Dim efter As List(Of String) = nod.Mottaget()
                       Assert.Contains("JOIN 475", efter)
                       Assert.Contains("set/login", efter)
                       Assert.Contains("set/ve7cc", efter)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Watchdog_ReconnectsAfterSilence()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Fil("contest475.ini", "[Settings]", "5=127.0.0.1", "6=" & nod.Port, "7=SM5TST")
                       F5.Show()
                       Klicka(F5.Button1)
                       Assert.True(Vanta(Function() nod.Anslutningar = 1))
                       ' wd is read once connected and must rise over a wait that always times out
                       ' (Vanta on False, 1500). Once wd is set to 1801, the test expects a second
                       ' connection, Label5 shown and wd below 10.
                       Dim forut As Integer = wd
                       Vanta(Function() False, 1500)
                       Assert.True(wd > forut)
                       wd = 1801
                       Assert.True(Vanta(Function() nod.Anslutningar = 2))
                       Assert.True(F5.Label5.Visible)
                       Assert.True(wd < 10)
                   End Using
               End Sub)
    End Sub
End Class

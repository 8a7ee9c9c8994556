' Jobs 12 and 14: the menus' windows (Skicka DX spot, Snabbkommandon, Egna anteckningar, Sms),
' the band plans and the radio.
Public Class MenuTests

    <Fact>
    Public Sub SkickaDx_SendsSpotAndRefusesEmptyCall()
        ' The same node is checked for both the accepted send and the refused send below. The
        ' final empty Mottaget therefore covers everything the node got after the first spot line.
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Ansluten(nod)
                       Klicka(F5.SkickaDxSportToolStripMenuItem)
                       Dim f As Form6 = Clusterm.My.MyProject.Forms.Form6
                       Assert.True(f.Visible)
                       ' The expected node line below is these three boxes in this order, each
                       ' after DX and joined by single spaces. Changing any box value means
                       ' changing that string too.
                       f.TextBox1.Text = "14025.0"
                       f.TextBox2.Text = "JA1XYZ"
                       f.TextBox3.Text = "cq dx"
                       Klicka(f.Button1)
                       Assert.NotNull(nod.VantaRad(Function(r) r = "DX 14025.0 JA1XYZ cq dx"))
                       f.TextBox2.Text = ""
                       ' SvaraDialog is called before the click that must be refused, and
                       ' DialogText is read afterwards. The empty Mottaget that follows requires
                       ' that nothing reached the node for the empty call.
                       SvaraDialog()
                       Klicka(f.Button1)
                       Assert.NotNull(DialogText)
                       Assert.Empty(nod.Mottaget())
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Snabbkommandon_ResendsLineFromHistory()
        Ui.Kor(Sub()
                   Using nod As New Nod
                       Ansluten(nod)
                       ' Both commands go in with a carriage-return KeyPress. The history window
                       ' is expected to list them newest first, so the asserted list is the
                       ' reverse of this order.
                       For Each kommando As String In {"sh/wwv", "sh/dx 5"}
                           F5.TextBox1.Text = kommando
                           Hoj(F5.TextBox1, New KeyPressEventArgs(Chr(13)), "KeyPress")
                       Next
                       ' Mottaget is read here, before the history window is used. This takes the
                       ' two typed commands off the node's record, so they cannot satisfy the
                       ' later wait for sh/wwv.
                       nod.Mottaget()
                       Hoj(F5.TextBox1, EventArgs.Empty, "DoubleClick")
                       Dim f As Form4 = Clusterm.My.MyProject.Forms.Form4
                       Assert.True(f.Visible)
                       ' ListBox1 is checked only after Activated is raised on Form4, so the list
                       ' must be filled by then.
                       Hoj(f, EventArgs.Empty, "Activated")
                       Assert.Equal({"sh/dx 5", "sh/wwv"}, f.ListBox1.Items.Cast(Of String))
                       ' Index 1 of the newest-first list is the older command, sh/wwv, which is
                       ' the line the node must receive again.
                       f.ListBox1.SelectedIndex = 1
                       Hoj(f.ListBox1, EventArgs.Empty, "DoubleClick")
                       Assert.NotNull(nod.VantaRad(Function(r) r = "sh/wwv"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub EgnaAnteckningar_WrittenAndReadBack()
        Ui.Kor(Sub()
                   ' No node is needed here. The notes only have to survive closing Form7 and
                   ' reopening it through the menu item.
                   Starta()
                   Klicka(F5.EgnaAnteckningarToolStripMenuItem)
                   Assert.Equal("", Clusterm.My.MyProject.Forms.Form7.TextBox1.Text)
                   Clusterm.My.MyProject.Forms.Form7.TextBox1.Text = "Sked med SM7ABC 144.300 lördag"
                   ' The close is the only step between typing and reopening, so it must leave the
                   ' text where the reopened TextBox1 gets it back.
                   Clusterm.My.MyProject.Forms.Form7.Close()
                   Klicka(F5.EgnaAnteckningarToolStripMenuItem)
                   Assert.Equal("Sked med SM7ABC 144.300 lördag", Clusterm.My.MyProject.Forms.Form7.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Sms_SentThroughSmtpAndEmptyFieldsRefused()
        Ui.Kor(Sub()
                   Using smtp As New SmtpMottagare
                       ' Keys 1 and 2 point the mail at the local SmtpMottagare. The asserted From
                       ' and Subject lines match keys 5 and 16, while the To line must come from
                       ' the form's TextBox1, not from key 6.
                       Fil("smtp.ini", "[smtp]", "1=127.0.0.1", "2=" & smtp.Port, "5=clusterm@test", "6=larm@test", "16=Clusterm sms")
                       Starta()
                       Klicka(F5.SmsToolStripMenuItem)
                       Dim f As Sms = Clusterm.My.MyProject.Forms.Sms
                       Assert.True(f.Visible)
                       f.TextBox1.Text = "46701234567@sms.test"
                       ' This click has a recipient but no message text and must bring up a
                       ' dialog. The closing Brev count of 0, after a single VantaBrev, requires
                       ' that this click produced no mail.
                       SvaraDialog()
                       Klicka(f.Button1)
                       Assert.NotNull(DialogText)
                       f.TextBox2.Text = "QRV 2 m nu"
                       Klicka(f.Button1)
                       Dim brev As String = smtp.VantaBrev()
                       Assert.Contains("To: 46701234567@sms.test", brev)
                       Assert.Contains("From: clusterm@test", brev)
                       Assert.Contains("Subject: Clusterm sms", brev)
                       Assert.Contains("QRV 2 m nu", brev)
                       Assert.Equal(0, smtp.Brev.Count)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub BandplanMenu_WritesPdfAndOtherWindowsOpen()
        Ui.Kor(Sub()
                   Starta()
                   ' Any exception from the HF band plan click is swallowed. The test only
                   ' requires that test.pdf exists afterwards and begins with the PDF header.
                   Try
                       Klicka(F5.BandplanHFToolStripMenuItem)
                   Catch
                   End Try
                   Assert.StartsWith("%PDF", File.ReadAllText("test.pdf"))
                   Klicka(F5.RotorstyrningToolStripMenuItem)
                   Assert.Equal("Rotorstyrning", Clusterm.My.MyProject.Forms.Rotorstyrning.Text)
                   Assert.True(Clusterm.My.MyProject.Forms.Rotorstyrning.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Radio_DoubleClickOnSpotSendsCatFrame()
        Ui.Kor(Sub()
                   ' socat creates a pseudo-terminal linked as COM3 and copies, one way,
                   ' everything written to it into radio.bin. That lets the bytes sent to the
                   ' radio be read back from the file. It is killed in Finally so a failed
                   ' assertion does not leave it running.
                   Dim socat As Process = Process.Start(New ProcessStartInfo("socat", "-u pty,link=COM3,raw,echo=0 OPEN:radio.bin,creat") With {.UseShellExecute = False})
                   Try
                       ' cat.ini points the radio at COM3, so the program is started only after
                       ' the link exists.
                       Assert.True(Vanta(Function() File.Exists("COM3")))
                       Fil("cat.ini", "[Cat]", "1=FT-817", "2=COM3", "3=9600")
                       Starta()
                       Rad(Dxrad("SM5AAA", "14074.0", "JA1XYZ", "ft8"))
                       ' The first double-click is made with no current cell. The first check
                       ' expects exactly one frame in the file, so this click must write nothing.
                       F5.DataGridView2.CurrentCell = Nothing
                       Hoj(F5.DataGridView2, EventArgs.Empty, "DoubleClick")
                       F5.DataGridView2.CurrentCell = F5.DataGridView2.Rows(0).Cells(1)
                       ' radio waits, with 3000 as Vanta's limit, until radio.bin holds at least n
                       ' bytes, then returns the whole file as hyphen-separated hex. The file only
                       ' grows, so each check repeats the earlier frames: 5 bytes, then 10, then
                       ' 20.
                       Dim radio = Function(n As Integer)
                                       Vanta(Function() New FileInfo("radio.bin").Length >= n, 3000)
                                       Return BitConverter.ToString(File.ReadAllBytes("radio.bin"))
                                   End Function
                       Hoj(F5.DataGridView2, EventArgs.Empty, "DoubleClick")
                       Assert.Equal("01-40-74-00-01", radio(5))
                       ' Changing ComboBox1 to another model changes the frame written for the
                       ' same spot. The second frame is five bytes and the third is ten.
                       F11.ComboBox1.Text = "FT-1000MP"
                       Hoj(F5.DataGridView2, EventArgs.Empty, "DoubleClick")
                       Assert.Equal("01-40-74-00-01-00-74-40-01-0A", radio(10))
                       F11.ComboBox1.Text = "FT-847"
                       Hoj(F5.DataGridView2, EventArgs.Empty, "DoubleClick")
                       Assert.Equal("01-40-74-00-01-00-74-40-01-0A-00-00-00-00-00-01-40-74-00-01", radio(20))
                   Finally
                       socat.Kill()
                   End Try
               End Sub)
    End Sub
End Class

' Runs a settings form that loads a band plan into the shared bandplan table and lists it, and
' saves and reloads general and SMTP settings through IniFile. It also ranks and exports login
' statistics, and sets presets such as cluster hosts and the FT8 frequency list. State lives in
' shared arrays (bandplan with bandplannr, smtp, def, loginstat with loginstatnr, ft8frq with
' nrft8frq) rooted at path1. lesbandplan must fill bandplan before Button10 can list it. Button16
' writes the smtp values and then reads them back through lessmtp, so the controls show what was
' stored.
Imports System.IO

Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans the file line by line and keeps the text between an opening and closing tag when both
    ''' sit on the same line. The empty Catch ends the scan silently on any error, and rows parsed
    ''' up to that point are kept.
    ''' </summary>
    Public Sub lesbandplan()
        Dim rad As String
        Try
            Dim len1, n1, n2 As Object
            Dim filnamn As String = "c:\contest475\bandplan_r1.xml"
            If File.Exists(filnamn) Then

                Dim objReader As New System.IO.StreamReader(filnamn)
                bandplannr = 0
                ' The row counter is checked against the line read on the previous pass, so the
                ' fields after a BandPlanRange line land in the new row. The first range gets row
                ' 1, and row 0 only receives fields that come before any range. A closing
                ' BandPlanRange tag does not contain the opening text, so it does not count.
                Do While objReader.Peek() <> -1
                    If InStr(rad, "<BandPlanRange>") <> 0 Then
                        bandplannr = bandplannr + 1
                    End If
                    rad = objReader.ReadLine()
                    If InStr(rad, "<Band>") <> 0 Then
                        ' Example: for "  <Band>20m</Band>", len1 is 3, the text starts at 3+6=9,
                        ' n1 is 12, and n2 is 12-9=3, which gives "20m". If the closing tag is
                        ' missing, n1 is 0 and n2 is negative, so Mid throws and the Catch ends
                        ' the scan.
                        len1 = InStr(rad, "<Band>")
                        n1 = InStr(rad, "</Band>")
                        n2 = n1 - (len1 + 6)
                        bandplan(bandplannr, 1) = Mid(rad, len1 + 6, n2)
                    End If
                    If InStr(rad, "<Start>") <> 0 Then
                        len1 = InStr(rad, "<Start>")
                        n1 = InStr(rad, "</Start>")
                        n2 = n1 - (len1 + 7)
                        bandplan(bandplannr, 2) = Mid(rad, len1 + 7, n2)
                    End If
                    If InStr(rad, "<End>") <> 0 Then
                        len1 = InStr(rad, "<End>")
                        n1 = InStr(rad, "</End>")
                        n2 = n1 - (len1 + 5)
                        bandplan(bandplannr, 3) = Mid(rad, len1 + 5, n2)
                    End If
                    If InStr(rad, "<EmissionType>") <> 0 Then
                        len1 = InStr(rad, "<EmissionType>")
                        n1 = InStr(rad, "</EmissionType>")
                        n2 = n1 - (len1 + 14)
                        bandplan(bandplannr, 4) = Mid(rad, len1 + 14, n2)
                    End If
                    If InStr(rad, "<ModulationType>") <> 0 Then
                        len1 = InStr(rad, "<ModulationType>")
                        n1 = InStr(rad, "</ModulationType>")
                        n2 = n1 - (len1 + 16)
                        bandplan(bandplannr, 5) = Mid(rad, len1 + 16, n2)
                    End If

                Loop
                objReader.Close()
            Else

                MsgBox("Hittar inte filen c:\contest475\bandplan_r1.xml")

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same parsing as lesbandplan but with no Try. It is given the band plan's text, not a file
    ''' name, so File.Exists is False and only the message is shown.
    ''' </summary>
    Public Sub lesbandplan2()
        Dim rad As String

        Dim len1, n1, n2 As Object
        Dim filnamn As String = My.Resources.bandplan
        If File.Exists(filnamn) Then

            Dim objReader As New System.IO.StreamReader(filnamn)
            bandplannr = 0
            Do While objReader.Peek() <> -1
                If InStr(rad, "<BandPlanRange>") <> 0 Then
                    bandplannr = bandplannr + 1
                End If
                rad = objReader.ReadLine()
                If InStr(rad, "<Band>") <> 0 Then
                    len1 = InStr(rad, "<Band>")
                    n1 = InStr(rad, "</Band>")
                    n2 = n1 - (len1 + 6)
                    bandplan(bandplannr, 1) = Mid(rad, len1 + 6, n2)
                End If
                If InStr(rad, "<Start>") <> 0 Then
                    len1 = InStr(rad, "<Start>")
                    n1 = InStr(rad, "</Start>")
                    n2 = n1 - (len1 + 7)
                    bandplan(bandplannr, 2) = Mid(rad, len1 + 7, n2)
                End If
                If InStr(rad, "<End>") <> 0 Then
                    len1 = InStr(rad, "<End>")
                    n1 = InStr(rad, "</End>")
                    n2 = n1 - (len1 + 5)
                    bandplan(bandplannr, 3) = Mid(rad, len1 + 5, n2)
                End If
                If InStr(rad, "<EmissionType>") <> 0 Then
                    len1 = InStr(rad, "<EmissionType>")
                    n1 = InStr(rad, "</EmissionType>")
                    n2 = n1 - (len1 + 14)
                    bandplan(bandplannr, 4) = Mid(rad, len1 + 14, n2)
                End If
                If InStr(rad, "<ModulationType>") <> 0 Then
                    len1 = InStr(rad, "<ModulationType>")
                    n1 = InStr(rad, "</ModulationType>")
                    n2 = n1 - (len1 + 16)
                    bandplan(bandplannr, 5) = Mid(rad, len1 + 16, n2)
                End If

            Loop
            objReader.Close()
        Else

            MsgBox("Hittar inte filen c:\contest475\bandplan_r1.xml")

        End If
    End Sub
    Private Sub Button10_Click_2(sender As Object, e As EventArgs) Handles Button10.Click
        ListBox3.Items.Clear()
        Dim b As String
        ' Only rows 1 to bandplannr are listed, so anything stored in row 0 is never shown. Each
        ' of the five columns is joined with two leading spaces.
        For n As Integer = 1 To bandplannr
            b = ""
            For n1 As Integer = 1 To 5
                b = b & "  " & bandplan(n, n1)
            Next
            ListBox3.Items.Add(b)
        Next
    End Sub


    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Form5.Larm2_6m()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button12_Click_1(sender As Object, e As EventArgs) Handles Button12.Click
        ' Cancel leaves the Form5 grid font unchanged.
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Form5.DataGridView1.Font = FontDialog1.Font
    End Sub

    Private Sub CheckBox18_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox18.CheckedChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Only def(3) to def(8) come from controls, but keys 1 to 8 are all written, so def(1) and
    ''' def(2) keep their earlier values. The key is the loop number, so keys are "1" to "8" in the
    ''' Settings section.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Try
            Dim inifil1 As New IniFile(path1 & "contest475.ini")

            def(3) = TextBox3.Text
            def(4) = TextBox12.Text
            def(5) = TextBox7.Text
            def(6) = TextBox8.Text
            def(7) = TextBox9.Text
            def(8) = CheckBox45.Checked
            Dim n As Integer
            If My.Computer.FileSystem.DirectoryExists(path1) = True Then
                For n = 1 To 8
                    inifil1.WriteString("Settings", n, def(n))
                Next
            Else
                ' Creates the folder first when it is missing. The same write loop then runs in
                ' both branches.
                MkDir(path1)
                For n = 1 To 8
                    inifil1.WriteString("Settings", n, def(n))
                Next


            End If


        Catch ex As Exception

        End Try
        ' Runs even when saving failed, because the Catch is empty. End then stops the whole
        ' process.
        MsgBox("Startar om programmet")
        End
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles clustersettings.Click

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            If FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' The size, name and bold flag are copied as text into three boxes. Cancel returns
            ' before any box changes.
            TextBox1.Text = FontDialog1.Font.Size
            TextBox17.Text = FontDialog1.Font.Name
            TextBox26.Text = FontDialog1.Font.Bold
        Catch
        End Try

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        TextBox1.Text = 16
        TextBox17.Text = "courier new"
    End Sub

    Private Sub CheckBox22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox22.CheckedChanged

    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs)

    End Sub

    ''' <summary>
    ''' Collects 17 values in the fixed order that lessmtp reads back: six text boxes, nine check
    ''' boxes, TextBox25, then CheckBox40. An exception anywhere skips the rest, including Hide.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            Dim inifil1 As New IniFile(path1 & "smtp.ini")

            smtp(1) = TextBox18.Text
            smtp(2) = TextBox19.Text
            smtp(3) = TextBox20.Text
            smtp(4) = TextBox21.Text
            smtp(5) = TextBox22.Text
            smtp(6) = TextBox23.Text
            smtp(7) = CheckBox31.Checked
            smtp(8) = CheckBox32.Checked
            smtp(9) = CheckBox33.Checked
            smtp(10) = CheckBox34.Checked
            smtp(11) = CheckBox35.Checked
            smtp(12) = CheckBox36.Checked
            smtp(13) = CheckBox37.Checked
            smtp(14) = CheckBox38.Checked
            smtp(15) = CheckBox39.Checked
            smtp(16) = TextBox25.Text
            smtp(17) = CheckBox40.Checked
            Dim n As Integer
            For n = 1 To 17
                inifil1.WriteString("smtp", n, smtp(n))
            Next
            ' Reads the file just written and pushes the values back into the same controls.
            lessmtp()

            Me.Hide()

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' If smtp.ini is missing, the array is left as it is and its current values are pushed to the
    ''' controls. Each key defaults to 0 when absent.
    ''' </summary>
    Sub lessmtp()
        Dim i As Integer
        Try
            Dim inifil As New IniFile(path1 & "smtp.ini")
            If My.Computer.FileSystem.FileExists(path1 & "smtp.ini") = True Then
                For i = 1 To 17
                    smtp(i) = inifil.GetString("smtp", i, 0)
                Next
            End If

            TextBox18.Text = smtp(1)
            TextBox19.Text = smtp(2)
            TextBox20.Text = smtp(3)
            TextBox21.Text = smtp(4)
            TextBox22.Text = smtp(5)
            TextBox23.Text = smtp(6)
            ' Checked needs a value that converts to Boolean. A stored value that does not convert
            ' throws, and the Catch skips every assignment after it.
            CheckBox31.Checked = smtp(7)
            CheckBox32.Checked = smtp(8)
            CheckBox33.Checked = smtp(9)
            CheckBox34.Checked = smtp(10)
            CheckBox35.Checked = smtp(11)
            CheckBox36.Checked = smtp(12)
            CheckBox37.Checked = smtp(13)
            CheckBox38.Checked = smtp(14)
            CheckBox39.Checked = smtp(15)
            TextBox25.Text = smtp(16)
            CheckBox40.Checked = smtp(17)
        Catch

        End Try

    End Sub

    Private Sub TabPage1_Click_1(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Sends a fixed test message through Form5.sendmailport so the SMTP settings can be tried.
        Form5.sendmailport("TEST SPOT  DX  <> N0CALL !!!!", " Testcal ")
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub CheckBox35_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox35.CheckedChanged

    End Sub

    Private Sub CheckBox36_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox36.CheckedChanged
        ' Any change here clears CheckBox32, and CheckBox32's handler clears this box in turn, so
        ' a change through either handler leaves the other one unchecked.
        CheckBox32.Checked = False
    End Sub

    Private Sub CheckBox32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox32.CheckedChanged
        CheckBox36.Checked = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Checked on every tick: the nine option boxes can be used only while all four of these
        ' fields hold text. CheckBox40 is not affected.
        If TextBox18.Text <> "" And TextBox19.Text <> "" And TextBox22.Text <> "" And TextBox23.Text <> "" Then
            CheckBox31.Enabled = True
            CheckBox32.Enabled = True
            CheckBox33.Enabled = True
            CheckBox34.Enabled = True
            CheckBox35.Enabled = True
            CheckBox36.Enabled = True
            CheckBox37.Enabled = True
            CheckBox38.Enabled = True
            CheckBox39.Enabled = True
        Else
            CheckBox31.Enabled = False
            CheckBox32.Enabled = False
            CheckBox33.Enabled = False
            CheckBox34.Enabled = False
            CheckBox35.Enabled = False
            CheckBox36.Enabled = False
            CheckBox37.Enabled = False
            CheckBox38.Enabled = False
            CheckBox39.Enabled = False
        End If
    End Sub

    Private Sub Button18_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ' Fills the cluster host and port with a preset. Nothing is saved until Button13 writes
        ' def(5) and def(6).
        TextBox7.Text = "cluster.dxnode.example"
        TextBox8.Text = "8000"
    End Sub

    Private Sub Button18_Click_2(sender As Object, e As EventArgs) Handles Button18.Click
        TextBox7.Text = "node7.dxnode.example"
        TextBox8.Text = "8000"
    End Sub

    Private Sub TextBox24_TextChanged(sender As Object, e As EventArgs) Handles TextBox24.TextChanged

    End Sub
    Sub lesft8frq()
        ' Slots 1 to 14 are filled, and nrft8frq must match the last filled index for code that
        ' loops up to it.
        ft8frq(1) = "1840"
        ft8frq(2) = "3753"
        ft8frq(3) = "5357"
        ft8frq(4) = "7074"
        ft8frq(5) = "10136"
        ft8frq(6) = "14074"
        ft8frq(7) = "18100"
        ft8frq(8) = "21074"
        ft8frq(9) = "24915"
        ft8frq(10) = "28074"
        ft8frq(11) = "50313"
        ft8frq(12) = "50323"
        ft8frq(13) = "70100"
        ft8frq(14) = "144174"
        nrft8frq = 14
    End Sub

    Private Sub CheckBox41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox41.CheckedChanged

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Opens the file with the program Windows associates with it. An exception is thrown if
        ' the file is missing.
        Process.Start(path1 & "loginlogg\loginstat.txt")
    End Sub

    ''' <summary>
    ''' Sorts loginstat by column 2, largest first. Rows are copied to temp and cleared, then for
    ''' each count from maxantal down to 1 the rows with that count are appended in their old order.
    ''' Example: counts 3,1,3 come back as rows 1,3,2. Rows with a count below 1 are not copied
    ''' back, so loginstatnr can shrink.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Try
            Dim antal As Integer = 0
            Dim maxantal As Integer = 0
            Dim n As Integer = 0
            ' Holds at most 10000 rows. A larger loginstatnr throws and shows the error message.
            Dim temp(10000, 3) As Object
            For n = 1 To loginstatnr
                temp(n, 1) = loginstat(n, 1)
                temp(n, 2) = loginstat(n, 2)
                temp(n, 3) = loginstat(n, 3)
                If loginstat(n, 2) > maxantal Then
                    maxantal = loginstat(n, 2)
                End If
                loginstat(n, 1) = ""
                loginstat(n, 2) = 0
            Next
            antal = loginstatnr
            loginstatnr = 0
            For n = maxantal To 1 Step -1
                For n1 = 1 To antal
                    If n = temp(n1, 2) Then
                        loginstatnr = loginstatnr + 1
                        loginstat(loginstatnr, 1) = temp(n1, 1)
                        loginstat(loginstatnr, 2) = temp(n1, 2)
                        loginstat(loginstatnr, 3) = temp(n1, 3)
                    End If
                Next
            Next
            ' Form5 saves the reordered table.
            Form5.sparaloginstat()

        Catch
            MsgBox("Fel sortera")
        End Try
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click

        Dim tt As String
        Dim filename As String = path1 & "loginlogg\loginstatbokstav.txt"
        Form8.ListBox1.Items.Clear()
        For n = 1 To loginstatnr
            tt = loginstat(n, 1)
            ' Pads the name with spaces to 15 characters so the tab-separated columns line up.
            ' Names of 15 or more characters get no padding, because the loop does not run.
            Dim tot As Integer = 15 - Len(loginstat(n, 1))
            For n1 = 1 To tot
                tt = tt + " "
            Next
            Form8.ListBox1.Items.Add(tt & vbTab & loginstat(n, 2) & vbTab & loginstat(n, 3))
        Next
        ' Writes the same lines shown in Form8's list to loginstatbokstav.txt, overwriting it.
        Dim ut As StreamWriter = New StreamWriter(filename)
        For n = 0 To Form8.ListBox1.Items.Count - 1
            ut.WriteLine(Form8.ListBox1.Items.Item(n))
        Next
        ut.Close()
        Form8.Show()
    End Sub
    ''' <summary>
    ''' Writes the same file as Button22 but as "name,count" lines without column 3, so whichever
    ''' runs last sets its format.
    ''' </summary>
    Sub sparaloginbokstav()
        Dim filename As String = path1 & "loginlogg\loginstatbokstav.txt"
        Dim ut As StreamWriter = New StreamWriter(filename)
        For n = 1 To loginstatnr
            ut.WriteLine(loginstat(n, 1) & "," & loginstat(n, 2))
        Next
        ut.Close()
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Sub tarbortgridfilter()
        Try
            ' Any error, including a missing file, is ignored, so after this call the file is
            ' either gone or was never there.
            My.Computer.FileSystem.DeleteFile(path1 & "gridfilter.ini")
        Catch
        End Try

    End Sub
End Class

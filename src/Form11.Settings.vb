' Lets the user edit two sets of options kept in INI files under path1: 22 general settings in the
' shared array installningardxcluster and 16 band filters in the shared array band.
' lesinstallningar fills its array from the file, raises two numeric entries to their minimums and
' copies everything into the controls, while sparainstallningar copies the controls back and
' writes each entry under its index as key. lesfilter and sparafilter do the same for the band
' check boxes, with lesband setting each box's caption and copying its state into band before a
' save. Each save and load pair must use the same index-to-control mapping, because the numeric
' keys are the only link between file and control.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents CheckBox42 As CheckBox

    ''' <summary>
    ''' Any runtime error, such as a stored value that does not convert to Boolean for a Checked
    ''' assignment, jumps to hell1 and skips every later step, so controls after the failing one
    ''' keep their old contents and the combo lists are not refilled.
    ''' </summary>
    Sub lesinstallningar()
        On Error GoTo hell1
        Dim k As Integer


        Dim IniFile1 As New IniFile(path1 & "installningardxcluster.ini")

        ' The array is read only when the file exists; otherwise the controls take whatever
        ' installningardxcluster already holds.
        If My.Computer.FileSystem.FileExists(path1 & "installningardxcluster.ini") = True Then
            For k = 1 To 22
                ' A missing key reads as "0", which gives False for a check box and is raised by
                ' the clamps below.
                installningardxcluster(k) = IniFile1.GetString("Settings", CStr(k), "0")
            Next
        End If

        ' Val reads only the leading number, so a stored "15" becomes 20 and "abc" reads as 0 and
        ' also becomes 20, while "25" is kept; entry 4 is raised the same way to at least 6.
        If Val(installningardxcluster(2)) < 20 Then installningardxcluster(2) = 20
        If Val(installningardxcluster(4)) < 6 Then installningardxcluster(4) = 6

        CheckBox1.Checked = installningardxcluster(1)
        TextBox16.Text = installningardxcluster(2)
        CheckBox2.Checked = installningardxcluster(3)
        TextBox1.Text = installningardxcluster(4)
        CheckBox18.Checked = installningardxcluster(5)
        CheckBox19.Checked = installningardxcluster(6)
        CheckBox20.Checked = installningardxcluster(7)
        CheckBox21.Checked = installningardxcluster(8)
        CheckBox22.Checked = installningardxcluster(9)
        CheckBox24.Checked = installningardxcluster(10)
        CheckBox25.Checked = installningardxcluster(11)
        CheckBox26.Checked = installningardxcluster(12)
        CheckBox27.Checked = installningardxcluster(13)
        CheckBox28.Checked = installningardxcluster(14)
        CheckBox29.Checked = installningardxcluster(15)
        CheckBox30.Checked = installningardxcluster(16)
        TextBox17.Text = installningardxcluster(17)
        CheckBox41.Checked = installningardxcluster(18)
        CheckBox43.Checked = installningardxcluster(19)
        CheckBox44.Checked = installningardxcluster(20)
        TextBox26.Text = installningardxcluster(21)
        CheckBox62.Checked = installningardxcluster(22)

        ' Clearing first matters because this method runs on every save and every cancel, and
        ' adding without clearing would duplicate the list items each time.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox1.Items.Add("FT-847")
        ComboBox1.Items.Add("FT-1000MP")
        ComboBox1.Items.Add("FT-817")
        ComboBox1.Items.Add("FT-736R")
        ComboBox2.Items.Add("COM1")
        ComboBox2.Items.Add("COM2")
        ComboBox2.Items.Add("COM3")
        ComboBox2.Items.Add("COM4")
        ComboBox2.Items.Add("COM5")
        ComboBox2.Items.Add("COM6")
        ComboBox2.Items.Add("COM7")
        ComboBox2.Items.Add("COM8")
        ComboBox2.Items.Add("COM9")
        ComboBox2.Items.Add("COM10")
        ComboBox3.Items.Add("1200")
        ComboBox3.Items.Add("2400")
        ComboBox3.Items.Add("4800")
        ComboBox3.Items.Add("9600")
        ComboBox3.Items.Add("19200")

        ' These fields come from entries 4 to 8 of def, not from the INI file, and a blank
        ' TextBox7 or TextBox8 is replaced by fixed fallback text and 8000.
        TextBox12.Text = def(4)
        TextBox7.Text = def(5)
        TextBox8.Text = def(6)
        TextBox9.Text = def(7)
        CheckBox45.Checked = def(8)
        If TextBox7.Text = "" Then TextBox7.Text = "dxcluster.example"
        If TextBox8.Text = "" Then TextBox8.Text = 8000


hell1:
    End Sub

    ''' <summary>
    ''' Saves, refreshes Form5's font, then reloads so the controls show the clamped values, so 15
    ''' typed into TextBox16 reappears as 20 before the form hides.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        sparainstallningar()
        Form5.uppdaterafont()

        lesinstallningar()
        Hide()

    End Sub


    ''' <summary>
    ''' Booleans are stored as their text form and turned back into Checked values by
    ''' lesinstallningar, so the index order here must match that method exactly.
    ''' </summary>
    Sub sparainstallningar()
        Dim k As Integer
        Dim starta As Integer
        Dim IniFile1 As New IniFile(path1 & "installningardxcluster.ini")
        starta = 0
        installningardxcluster(1) = CheckBox1.Checked
        installningardxcluster(2) = TextBox16.Text
        installningardxcluster(3) = CheckBox2.Checked
        installningardxcluster(4) = TextBox1.Text

        installningardxcluster(5) = CheckBox18.Checked
        installningardxcluster(6) = CheckBox19.Checked
        installningardxcluster(7) = CheckBox20.Checked
        installningardxcluster(8) = CheckBox21.Checked
        installningardxcluster(9) = CheckBox22.Checked
        installningardxcluster(10) = CheckBox24.Checked
        installningardxcluster(11) = CheckBox25.Checked
        installningardxcluster(12) = CheckBox26.Checked
        installningardxcluster(13) = CheckBox27.Checked
        installningardxcluster(14) = CheckBox28.Checked
        installningardxcluster(15) = CheckBox29.Checked
        installningardxcluster(16) = CheckBox30.Checked
        installningardxcluster(17) = TextBox17.Text
        installningardxcluster(18) = CheckBox41.Checked
        installningardxcluster(19) = CheckBox43.Checked
        installningardxcluster(20) = CheckBox44.Checked
        installningardxcluster(21) = TextBox26.Text
        installningardxcluster(22) = CheckBox62.Checked


        ' Only entry 2 is clamped before writing; entry 4 is written as typed and is raised to 6
        ' only when the file is next loaded.
        If Val(installningardxcluster(2)) < 20 Then installningardxcluster(2) = 20

        For k = 1 To 22
            IniFile1.WriteString("Settings", CStr(k), installningardxcluster(k))
        Next
        If starta = 1 Then
            MsgBox("Måster starta om programmet då man ändrat körs bara som terminal")
            End
        End If

    End Sub

    ''' <summary>
    ''' Throws away unsaved edits by reloading from the file, or from the array when no file exists.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        lesinstallningar()
    End Sub

    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
    End Sub

    Private Sub DXFilter_Click(sender As Object, e As EventArgs) Handles DXFilter.Click
    End Sub

    ''' <summary>
    ''' The caption and the band index are both set here; CheckBox42 for 3cm sits at index 16 after
    ''' 160m, so a new band must be added at the end to keep older filter files lining up.
    ''' </summary>
    Public Sub lesband()

        CheckBox3.Text = "23cm"
        band(1) = CheckBox3.Checked
        CheckBox4.Text = "70cm"
        band(2) = CheckBox4.Checked
        CheckBox5.Text = "2m"
        band(3) = CheckBox5.Checked
        CheckBox6.Text = "4m"
        band(4) = CheckBox6.Checked
        CheckBox7.Text = "6m"
        band(5) = CheckBox7.Checked
        CheckBox8.Text = "10m"
        band(6) = CheckBox8.Checked
        CheckBox9.Text = "12m"
        band(7) = CheckBox9.Checked
        CheckBox10.Text = "15m"
        band(8) = CheckBox10.Checked
        CheckBox11.Text = "17m"
        band(9) = CheckBox11.Checked
        CheckBox12.Text = "20m"
        band(10) = CheckBox12.Checked
        CheckBox13.Text = "30m"
        band(11) = CheckBox13.Checked
        CheckBox14.Text = "40m"
        band(12) = CheckBox14.Checked
        CheckBox15.Text = "60m"
        band(13) = CheckBox15.Checked
        CheckBox16.Text = "80m"
        band(14) = CheckBox16.Checked
        CheckBox17.Text = "160m"
        band(15) = CheckBox17.Checked
        CheckBox42.Text = "3cm"
        band(16) = CheckBox42.Checked

    End Sub

    ''' <summary>
    ''' Saves the filter and hides without reloading, since the check boxes already show what was
    ''' written.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        sparafilter()
        Hide()
    End Sub

    ''' <summary>
    ''' lesband runs first so band holds the current check box states; without it the file would
    ''' receive whatever band held from the last load.
    ''' </summary>
    Public Sub sparafilter()
        lesband()
        Dim k As Integer
        Dim IniFile1 As New IniFile(path1 & "filterdxcluster.ini")
        For k = 1 To 16
            IniFile1.WriteString("Filter", CStr(k), band(k))
        Next
    End Sub

    ''' <summary>
    ''' Reads the file only when it exists, and a value that fails to convert jumps to hell1 so
    ''' later boxes keep their state; captions are not set here, only in lesband.
    ''' </summary>
    Public Sub lesfilter()

        Dim k As Integer
        On Error GoTo hell1

        Dim IniFile1 As New IniFile(path1 & "filterdxcluster.ini")
        If My.Computer.FileSystem.FileExists(path1 & "filterdxcluster.ini") = True Then
            For k = 1 To 16
                band(k) = IniFile1.GetString("Filter", CStr(k), "0")

            Next
        End If


        ' Index k sets the same check box that lesband reads into band(k), so saved filters come
        ' back on the same bands.
        CheckBox3.Checked = band(1)
        CheckBox4.Checked = band(2)
        CheckBox5.Checked = band(3)
        CheckBox6.Checked = band(4)
        CheckBox7.Checked = band(5)
        CheckBox8.Checked = band(6)
        CheckBox9.Checked = band(7)
        CheckBox10.Checked = band(8)
        CheckBox11.Checked = band(9)
        CheckBox12.Checked = band(10)
        CheckBox13.Checked = band(11)
        CheckBox14.Checked = band(12)
        CheckBox15.Checked = band(13)
        CheckBox16.Checked = band(14)
        CheckBox17.Checked = band(15)
        CheckBox42.Checked = band(16)

hell1:
    End Sub
End Class

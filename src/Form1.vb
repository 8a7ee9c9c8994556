''' <summary>
''' At startup this form ends the program if another process of the same name is running. Otherwise
''' it loads defaults from a fixed ini file and centres itself. It then calls Form11's loaders in a
''' fixed order and fills the smprefix table. Finally, depending on installningardxcluster entries 1
''' and 10, it opens and connects Form5, starts Timer1, or hides itself.
''' </summary>
Public Class Form1
    Public Sub CheckForExistingInstance()
        ' Find all processes of this program's name.
        ' If others are found, quit this instance.
        Dim oProcs() As Process =
            Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        ' The list includes the current process, so a length above 1 means at least one other copy
        ' is running.
        If oProcs.Length > 1 Then
            MessageBox.Show("Programmet körs redan",
                      "",
                      MessageBoxButtons.OK,
                      MessageBoxIcon.Exclamation)
            End
        End If
    End Sub
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The instance check runs first, so a second copy quits before it reads any file or opens
        ' Form5.
        Call CheckForExistingInstance()
        chatgroup = "475"
        ' lesdef can already show Form5 in terminal mode, before any of the Form11 loaders below
        ' have run.
        Call lesdef()
        ' The form is centred in the primary working area; for example, a width of 1920 and a form
        ' width of 800 give Left = 560.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Form11.lesinstallningar()
        Form11.lesfilter()
        Form11.lescallfilter()
        Form11.lesloginscript()
        Form11.lescat()
        Form11.CommPortSetup()
        Form11.lesbandplan()
        Form11.lessmtp()
        Call lessmprefix()
        ' The installningardxcluster checks below run only after all the Form11 loaders have been
        ' called. The form is minimised again after Form5.Show.
        If installningardxcluster(1) = "True" Then
            Me.WindowState = FormWindowState.Minimized
            Form5.formupdate()
            Form5.connect()
            Form5.Show()
            Me.WindowState = FormWindowState.Minimized
        End If
        ' Timer1 is enabled only when entry 10 compares equal to False.
        If installningardxcluster(10) = False Then
            Timer1.Enabled = True
        End If
        ' Setting 10 equal to "True" hides this form at start, once Load has returned.
        If installningardxcluster(10) = "True" Then
            ' Load is followed by the form being made visible, so a direct Hide here would not
            ' last.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Sub lesdef()
    ' Läser in default inställningar
        Dim inifiledef As New IniFile("c:\contest475\contest475.ini")
        Dim i As Integer
        If My.Computer.FileSystem.FileExists("c:\contest475\contest475.ini") Then
            For i = 1 To 7
                ' Keys are the numbers 1 to 7 under the Settings section.
                def(i) = inifiledef.GetString("Settings", i, Nothing)
            Next
            ' "nouser" sets terminalmode to 1 and shows Form5 with TextBox4 disabled.
            If def(1) = "nouser" Then
                terminalmode = 1
                Form5.formupdate()
                Form5.TextBox4.Enabled = False
                Form5.Show()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub AvlutaToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Beep()
    End Sub
    Private Sub Button2_Click_1(sender As Object, e As EventArgs)


    End Sub
    Private Sub SetupToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub GridToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button2_Click_2(sender As Object, e As EventArgs)

  End Sub
    Private Sub Button2_Click_3(sender As Object, e As EventArgs)
    End Sub
    Public Sub lessmprefix()
        ' Slots 1 to 13 get SA through SM in order, and slot 0 is not set.
        smprefix(1) = "SA"
        smprefix(2) = "SB"
        smprefix(3) = "SC"
        smprefix(4) = "SD"
        smprefix(5) = "SE"
        smprefix(6) = "SF"
        smprefix(7) = "SG"
        smprefix(8) = "SH"
        smprefix(9) = "SI"
        smprefix(10) = "SJ"
        smprefix(11) = "SK"
        smprefix(12) = "SL"
        smprefix(13) = "SM"
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    End Sub

    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub
End Class

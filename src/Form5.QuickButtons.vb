Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the block list callfilter.txt ("CALL;FREQUENCY" per line, as sparablockfilter writes
    ''' it) into callblocked and callblockednr.
    ''' </summary>
    Sub lesblockfilter()
        Try
            callblockednr = 0
            If File.Exists(path1 & "callfilter.txt") = False Then Exit Sub
            For Each rad As String In File.ReadAllLines(path1 & "callfilter.txt")
                Dim p As Integer = InStr(rad, ";")
                If p > 0 Then
                    callblockednr = callblockednr + 1
                    callblocked(callblockednr, 1) = Trim(Mid(rad, 1, p - 1))
                    callblocked(callblockednr, 2) = Trim(Mid(rad, p + 1))
                End If
            Next
        Catch
        End Try
    End Sub

    ' The quick-command row, Button3 to Button11.
    Private Function snabbknappar() As Button()
        Return {Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11}
    End Function

    ''' <summary>
    ''' Saves the quick commands Button3 to Button11 in snabbval.ini, keys 3 to 11.
    ''' </summary>
    Sub sparasnabbval()
        Try
            Dim ini As New IniFile(path1 & "snabbval.ini")
            For n As Integer = 0 To 8
                ini.WriteString("Snabbval", n + 3, snabbknappar(n).Text)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads snabbval.ini. Without the file the buttons keep their designer captions.
    ''' </summary>
    Sub lessnabbval()
        Try
            If File.Exists(path1 & "snabbval.ini") = False Then Exit Sub
            Dim ini As New IniFile(path1 & "snabbval.ini")
            For n As Integer = 0 To 8
                snabbknappar(n).Text = ini.GetString("Snabbval", n + 3, snabbknappar(n).Text)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the Kp value as Button23 does and shows it in Label4.
    ''' </summary>
    Sub kpupdate()
        Button23_Click(Button23, EventArgs.Empty)
        Label4.Text = "Kp " & kpv
    End Sub

    Private Sub Snabbval_Click(sender As Object, e As EventArgs) Handles Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button11.Click
        send(sender.Text)
        TabControl1.SelectedTab = Terminal
    End Sub

    Private Sub Snabbval_MouseDown(sender As Object, e As MouseEventArgs) Handles Button3.MouseDown, Button4.MouseDown, Button5.MouseDown, Button6.MouseDown, Button7.MouseDown, Button8.MouseDown, Button9.MouseDown, Button11.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim input As String
            input = InputBox("Skriv in kortkomando")
            If input = "" Then Exit Sub
            sender.Text = input
            Call sparasnabbval()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Panel1.Visible = True
    End Sub

    ' The alert buttons hide themselves when clicked, like Button17, Button18 and Button20.
    Private Sub Larmknapp_Click(sender As Object, e As EventArgs) Handles Button13.Click, Button14.Click, Button15.Click, Button16.Click
        sender.Visible = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub

    ' Watchdog: Timer4 resets wd when data arrives and reconnects after 1800.
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        wd = wd + 1
    End Sub

    ' kollafiltergrid sets gridfiltertraff on a grid filter hit.
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If gridfiltertraff = 1 Then
            Button20.Visible = True
            gridfiltertraff = 0
        End If
    End Sub

    ''' <summary>
    ''' Line handler in ve7cc mode. A CC11 line (1 frequency, 2 call, 3 date, 4 time, 5 comment,
    ''' 6 spotter) is rewritten as a "DX de" line in the columns Timer4 reads, and Timer4 then
    ''' handles it like any other line.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Try
            Dim n As Integer = InStr(inn, vbCrLf)
            If n > 0 And Mid(inn, 1, 5) = "CC11^" Then
                CC11_filter(Mid(inn, 1, n - 1))
                Dim rad As String = Space(80)
                Mid(rad, 1) = "DX de " & CC11(6) & ":"
                Mid(rad, 25 - Len(CC11(1))) = CC11(1)
                Mid(rad, 27) = CC11(2)
                Mid(rad, 40, 30) = CC11(5)
                Mid(rad, 71) = CC11(4)
                inn = RTrim(rad) & Mid(inn, n)
            End If
        Catch
        End Try
        Timer4_Tick(sender, e)
    End Sub
End Class

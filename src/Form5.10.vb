Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Läser spärrlistan callfilter.txt ("CALL;FREKVENS" per rad, som sparablockfilter skriver) på
    ''' nytt till callblocked och callblockednr.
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

    ''' <summary>
    ''' Snabbkommandona Button3 till Button11 sparas i snabbval.ini, nycklarna 3 till 11.
    ''' </summary>
    Sub sparasnabbval()
        Try
            Dim ini As New IniFile(path1 & "snabbval.ini")
            Dim knappar() As Button = {Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11}
            For n As Integer = 0 To 8
                ini.WriteString("Snabbval", n + 3, knappar(n).Text)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Läser snabbval.ini. Utan fil behåller knapparna sina texter från designern.
    ''' </summary>
    Sub lessnabbval()
        Try
            If File.Exists(path1 & "snabbval.ini") = False Then Exit Sub
            Dim ini As New IniFile(path1 & "snabbval.ini")
            Dim knappar() As Button = {Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11}
            For n As Integer = 0 To 8
                knappar(n).Text = ini.GetString("Snabbval", n + 3, knappar(n).Text)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Hämtar Kp-värdet som Button23 gör och visar det i Label4.
    ''' </summary>
    Sub kpupdate()
        Button23_Click(Button23, EventArgs.Empty)
        Label4.Text = "Kp " & kpv
    End Sub
End Class

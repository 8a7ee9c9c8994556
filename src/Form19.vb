' Reads a forecast value from a web page in WebBrowser1, triggered by Button1 or by each Timer1
' tick through kp. Both paths search the page text for a fixed phrase and cut a 25-character
' window starting 70 characters after it. They then store the text between a marker and the next
' "<" in kpv. ListBox1 logs the page length, the match position and the window.
Imports System.Data.SqlClient


Public Class Form19
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim kptext As String
        Dim url, sida As String

        Dim slut, pos As Integer
        url = "http://www.aurora-service.eu/aurora-forecast/"
        WebBrowser1.Navigate(New Uri(url))
        WebBrowser1.ScriptErrorsSuppressed = True
        sida = WebBrowser1.DocumentText
        ' InStr is one-based and returns 0 when the phrase is absent, which skips all parsing.
        pos = InStr(sida, "the aurora is predicted to be:")
        ListBox1.Items.Add(Len(sida) & " !!   " & pos)
        If pos > 0 Then
            kptext = Mid(sida, pos + 70, 25)

            ListBox1.Items.Add("B1 " & kptext)
            pos = InStr(kptext, "kp")
            slut = InStr(kptext, "<")
            If slut > 0 Then
                ' Example: "kp" at 1 and "<" at 12 gives Mid(kptext, 5, 6), characters 5 to 10.
                kptext = Trim(Mid(kptext, 5, slut - pos - 5))
                ' Val reads leading numeric text and gives 0 when there is none.
                kpv = Val(kptext)
                ListBox1.Items.Add(kptext)
            End If
        End If
    End Sub
    Sub kp()


        Dim kptext As String
        Dim url, sida As String

        Dim slut, pos As Integer
        ' Any exception is swallowed and leaves kpv unchanged, for example Mid rejecting a
        ' negative length when "<" comes early.
        Try
            url = "http://www.aurora-service.eu/aurora-forecast/"
            WebBrowser1.Navigate(New Uri(url))
            WebBrowser1.ScriptErrorsSuppressed = True
            sida = WebBrowser1.DocumentText
            pos = InStr(sida, "the aurora is predicted to be:")
            ListBox1.Items.Add(Len(sida) & " !!   " & pos)
            If pos > 0 Then

                kptext = Mid(sida, pos + 70, 25)

                ListBox1.Items.Add("B1 " & kptext)
                ' This looks for "kpnow" instead of "kp". If it is missing, pos is 0 and the
                ' length becomes slut - 5.
                pos = InStr(kptext, "kpnow")
                slut = InStr(kptext, "<")
                If slut > 0 Then
                    ' The trimmed text goes into kpv as it is, without Val.
                    kpv = Trim(Mid(kptext, 5, slut - pos - 5))
                End If
            End If
        Catch

        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        kp()



    End Sub

    Private Sub Shout()

        MsgBox(1)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class

Imports System.Data.SqlClient


Public Class Form19
    ''' <summary>
    ''' Navigate returns before the page loads. DocumentText is therefore the page already loaded,
    ''' so a first click usually finds no marker.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim hmm As String
        Dim urls, lo As String

        Dim lz, sza As Integer
        urls = "http://www.aurora-service.eu/aurora-forecast/"
        WebBrowser1.Navigate(New Uri(urls))
        WebBrowser1.ScriptErrorsSuppressed = True
        lo = WebBrowser1.DocumentText
        sza = InStr(lo, "the aurora is predicted to be:")
        ListBox1.Items.Add(Len(lo) & " !!   " & sza)
        If sza > 0 Then
            ' Takes 25 characters starting 70 past the start of the marker.
            hmm = Mid(lo, sza + 70, 25)

            ListBox1.Items.Add("B1 " & hmm)
            sza = InStr(hmm, "kp")
            lz = InStr(hmm, "<")
            If lz > 0 Then
                ' Example: "kp" at 1 and "<" at 12 gives Mid(hmm, 5, 6), characters 5 to 10.
                hmm = Trim(Mid(hmm, 5, lz - sza - 5))
                ' Val reads the leading number and gives 0 when there is none.
                kpv = Val(hmm)
                ListBox1.Items.Add(hmm)
            End If
        End If
    End Sub
    Sub kp()


        Dim hmm As String
        Dim urls, lo As String

        Dim lz, sza As Integer
        ' Any failure is ignored and leaves kpv unchanged.
        Try
            urls = "http://www.aurora-service.eu/aurora-forecast/"
            WebBrowser1.Navigate(New Uri(urls))
            WebBrowser1.ScriptErrorsSuppressed = True
            lo = WebBrowser1.DocumentText
            sza = InStr(lo, "the aurora is predicted to be:")
            ListBox1.Items.Add(Len(lo) & " !!   " & sza)
            If sza > 0 Then

                hmm = Mid(lo, sza + 70, 25)

                ListBox1.Items.Add("B1 " & hmm)
                sza = InStr(hmm, "kpnow")
                lz = InStr(hmm, "<")
                If lz > 0 Then
                    ' Unlike Button1, this stores the trimmed text without Val.
                    kpv = Trim(Mid(hmm, 5, lz - sza - 5))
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

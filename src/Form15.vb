' Shows a fixed map page in WebBrowser1 and reloads it whenever Timer1 ticks. The load, activation
' and document-completed handlers are empty.
Imports System.Data.SqlClient



Public Class Form15
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
    Private Sub Form15_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub
    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim url As String
        url = "http://www.dxmaps.com/spots/map.php?Frec=144&Map=EU"
        ' Navigate only starts loading and returns without waiting for the page to arrive.
        WebBrowser1.Navigate(New Uri(url))
    End Sub

    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim url As String
        url = "http://www.dxmaps.com/spots/map.php?Frec=144&Map=EU"
        WebBrowser1.Navigate(New Uri(url))
    End Sub
End Class

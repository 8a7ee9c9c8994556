Public Class Form4

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Try
            If ListBox1.SelectedIndex >= 0 Then
                Form5.send(ListBox1.SelectedItem)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list each time the window is activated, the latest line (sendtxt(1)) first.
    ''' </summary>
    Private Sub Form4_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            Dim i As Integer
            ListBox1.Items.Clear()
            For i = 1 To 10
                If sendtxt(i) <> "" Then
                    ListBox1.Items.Add(sendtxt(i))
                End If
            Next
        Catch

        End Try
    End Sub

End Class

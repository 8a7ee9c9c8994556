Public Class Form6

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Frequency and call are needed; the comment may be empty.
            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then
                MsgBox("Fyll i frekvens och call")
                Exit Sub
            End If
            Form5.send(Trim("DX " & Trim(TextBox1.Text) & " " & Trim(TextBox2.Text) & " " & Trim(TextBox3.Text)))
        Catch

        End Try
    End Sub

End Class

Public Class Sms

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' To is a phone number or a mail address. Sender smtp(5), subject smtp(16).
            If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then
                MsgBox("Fyll i till och text")
                Exit Sub
            End If
            Form5.sendsms(Trim(TextBox1.Text), smtp(5), smtp(16), TextBox2.Text, "")
        Catch

        End Try
    End Sub

End Class

Public Class Form7

    ''' <summary>
    ''' The notes are read when the window opens and saved when it closes. Without the file the text is empty.
    ''' </summary>
    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If IO.File.Exists(path1 & "anteckningar.txt") Then
                TextBox1.Text = IO.File.ReadAllText(path1 & "anteckningar.txt")
            Else
                TextBox1.Text = ""
            End If
        Catch

        End Try
    End Sub

    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            IO.File.WriteAllText(path1 & "anteckningar.txt", TextBox1.Text)
        Catch
            MsgBox("Fel spara anteckningar")
        End Try
    End Sub

End Class

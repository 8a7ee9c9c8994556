''' <summary>
''' Each time this form is activated, it rebuilds ListBox1 from a tab-separated file.
''' Double-clicking an entry sends "set/register" with that entry, trimmed and upper-cased, through
''' Form5.send.
''' </summary>
Public Class Form10

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Form5.send("set/register " & UCase(Trim(ListBox1.SelectedItem)))
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Form10_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Dim line As String
        Dim pos As Integer
        ' Clearing first keeps repeated activations from adding duplicates.
        ListBox1.Items.Clear()
        Dim strmReader As System.IO.StreamReader = IO.File.OpenText("C:\contest475\loginlogg\loginstatbokstav.txt")
        line = strmReader.ReadLine
        While Not line Is Nothing
            ' Only the text before the first tab is listed, so "ab1cd<tab>3" adds "ab1cd". Lines
            ' without a tab are skipped.
            pos = InStr(line, vbTab)
            If pos > 0 Then
                ListBox1.Items.Add(Mid(line, 1, pos - 1))
            End If
            line = strmReader.ReadLine
        End While
        strmReader.Close()
    End Sub

    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class

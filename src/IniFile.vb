Imports System.IO
Imports System.Text

''' <summary>
''' Reads and writes INI files ([section] and key=value) as plain text.
''' </summary>
Public Class IniFile
    Private ReadOnly filnamn As String

    Public Sub New(ByVal fil As String)
        filnamn = fil
    End Sub

    Private Function lesrader() As List(Of String)
        If File.Exists(filnamn) Then Return New List(Of String)(File.ReadAllLines(filnamn, Encoding.Default))
        Return New List(Of String)
    End Function

    ' Returns the line number of the key in the section, -1 when it is missing. sektionslut becomes
    ' the line where the next section starts (or the end of the file), -1 when the section is missing.
    Private Function hittanyckel(rader As List(Of String), section As String, key As String, ByRef sektionslut As Integer) As Integer
        Dim isektion As Boolean = False
        sektionslut = -1
        For n As Integer = 0 To rader.Count - 1
            Dim rad As String = rader(n).Trim()
            If rad.StartsWith("[") And rad.EndsWith("]") Then
                If isektion Then sektionslut = n : Return -1
                isektion = String.Equals(rad.Substring(1, rad.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                If isektion Then sektionslut = rader.Count
            ElseIf isektion Then
                Dim p As Integer = rad.IndexOf("="c)
                If p > 0 AndAlso String.Equals(rad.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return n
            End If
        Next
        Return -1
    End Function

    Public Function GetString(ByVal section As String, ByVal key As Object, ByVal defaultValue As Object) As String
        Dim rader As List(Of String) = lesrader()
        Dim slut As Integer
        Dim n As Integer = hittanyckel(rader, section, CStr(key), slut)
        If n < 0 Then Return CStr(defaultValue)
        Return rader(n).Substring(rader(n).IndexOf("="c) + 1).Trim()
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As Object, ByVal value As Object)
        Dim rader As List(Of String) = lesrader()
        Dim slut As Integer
        Dim rad As String = CStr(key) & "=" & CStr(value)
        Dim n As Integer = hittanyckel(rader, section, CStr(key), slut)
        If n >= 0 Then
            rader(n) = rad
        ElseIf slut >= 0 Then
            rader.Insert(slut, rad)
        Else
            rader.Add("[" & section & "]")
            rader.Add(rad)
        End If
        File.WriteAllLines(filnamn, rader, Encoding.Default)
    End Sub
End Class

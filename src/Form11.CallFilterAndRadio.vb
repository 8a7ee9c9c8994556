Imports System.IO
Imports System.IO.Ports

Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ' The radio's port. CommPortSetup opens it; it is Nothing while no radio is connected.
    Dim radioport As SerialPort

    ''' <summary>
    ''' Reads the watch list, one call or pattern per line (SM5ABC, SM*, */P), into filtercall and
    ''' ListBox1. Without the file the list is empty.
    ''' </summary>
    Sub lescallfilter()
        Try
            ListBox1.Items.Clear()
            filtercallnr = 0
            If File.Exists(path1 & "filtercall.txt") = False Then Exit Sub
            For Each rad As String In File.ReadAllLines(path1 & "filtercall.txt", System.Text.Encoding.Default)
                If Trim(rad) <> "" Then
                    filtercallnr = filtercallnr + 1
                    filtercall(filtercallnr) = UCase(Trim(rad))
                    ListBox1.Items.Add(filtercall(filtercallnr))
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads the login script, one command per line, into logonscript and logonscriptnr.
    ''' </summary>
    Sub lesloginscript()
        Try
            logonscriptnr = 0
            If File.Exists(path1 & "loginscript.txt") = False Then Exit Sub
            For Each rad As String In File.ReadAllLines(path1 & "loginscript.txt", System.Text.Encoding.Default)
                If Trim(rad) <> "" Then
                    logonscriptnr = logonscriptnr + 1
                    logonscript(logonscriptnr) = Trim(rad)
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Radio model, COM port and speed from cat.ini (section Cat, keys 1 to 3).
    ''' </summary>
    Sub lescat()
        Try
            Dim ini As New IniFile(path1 & "cat.ini")
            If My.Computer.FileSystem.FileExists(path1 & "cat.ini") = False Then Exit Sub
            ComboBox1.Text = ini.GetString("Cat", 1, "")
            ComboBox2.Text = ini.GetString("Cat", 2, "")
            ComboBox3.Text = ini.GetString("Cat", 3, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the radio's port with 8 data bits and 2 stop bits. With no port chosen, or when it
    ''' cannot be opened, the radio stays unconnected without a message.
    ''' </summary>
    Sub CommPortSetup()
        Try
            If radioport IsNot Nothing Then radioport.Close()
            radioport = Nothing
            If ComboBox2.Text = "" Then Exit Sub
            Dim port As New SerialPort(ComboBox2.Text, Val(ComboBox3.Text), Parity.None, 8, StopBits.Two)
            port.Open()
            radioport = port
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Tunes the radio to the spot's frequency (kHz text, for example "14074.0") with the CAT command
    ''' of the radio in ComboBox1. The frequency is sent as four BCD bytes in units of 10 Hz.
    ''' </summary>
    Sub sendradio(ByVal frekvens)
        Try
            If radioport Is Nothing OrElse radioport.IsOpen = False Then Exit Sub
            Dim siffror As String = Format(CLng(Val(frekvens) * 100), "00000000")
            Dim bcd(3) As Byte
            For n As Integer = 0 To 3
                bcd(n) = Convert.ToByte(Mid(siffror, n * 2 + 1, 2), 16)
            Next
            Select Case ComboBox1.Text
                Case "FT-1000MP"
                    radioport.Write(New Byte() {bcd(3), bcd(2), bcd(1), bcd(0), &HA}, 0, 5)
                Case "FT-847", "FT-736R"
                    radioport.Write(New Byte() {0, 0, 0, 0, 0}, 0, 5)
                    radioport.Write(New Byte() {bcd(0), bcd(1), bcd(2), bcd(3), 1}, 0, 5)
                Case Else
                    radioport.Write(New Byte() {bcd(0), bcd(1), bcd(2), bcd(3), 1}, 0, 5)
            End Select
        Catch
        End Try
    End Sub
End Class

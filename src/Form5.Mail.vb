' Sends a spot line by SMTP using settings from the shared smtp array, and holds a few Form5 menu,
' tab and button handlers. Each send method first checks that smtp(1), smtp(2), smtp(5) and
' smtp(6) are non-empty. It then builds a fresh SmtpClient and MailMessage, attaches credentials
' only when smtp(3) and smtp(4) are both set, and sends one message synchronously. The body is
' either an HTML table or a single plain-text line, chosen by smtp(17), with the current time and
' a def entry mixed in. Any exception inside a send is caught and shown in a message box with
' Err.Number, so callers never see it.
Imports System
Imports System.IO.Ports
Imports System.Windows.Forms.Keys
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Mime
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mails one spot from smtp(5) to smtp(6) with subject smtp(16); the spot text is the only
    ''' per-call input that reaches the message.
    ''' </summary>
    Public Sub sendmailband(spot, band)

        'Skickar varje spot enskilt och vänta ej på vidare spottar

        Try

            ' An empty host, port, sender or recipient makes the call a silent no-op: nothing is
            ' sent and no message box appears.
            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then

            Else


                Dim SmtpMail As New SmtpClient
                Dim mail As New MailMessage()
                Dim sUsername As String = smtp(3)
                Dim sPassword As String = smtp(4)


                ' Angle brackets become spaces so spot text cannot open or close tags in the HTML
                ' body; for example "a<b>c" becomes "a b c". The plain-text body uses the same
                ' stripped text.
                spot = Replace(spot, ">", " ")
                spot = Replace(spot, "<", " ")

                ' Credentials are attached only when both user name and password are non-empty; if
                ' either is blank the client sends without setting Credentials.
                If sUsername <> "" And sPassword <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(sUsername, sPassword)
                End If

                ' smtp(2) is converted to the Integer port implicitly; text that is not a number,
                ' or a port outside 1 to 65535, throws here and ends in the Catch below.
                SmtpMail.Port = smtp(2)
                SmtpMail.Host = smtp(1)

                ' MailAddress and To.Add throw on a malformed address, so a bad smtp(5) or smtp(6)
                ' shows the error box instead of sending.
                mail.From = New MailAddress(smtp(5))
                mail.To.Add(smtp(6))
                mail.Subject = smtp(16)

                ' smtp(17) selects the body format: when it equals True the HTML table below is
                ' built and sent, otherwise the plain-text line further down.
                If smtp(17) = True Then
                    mail.IsBodyHtml = True
                    Dim Msg As String = ""
                    Msg = Msg & "<html><body><p></p>"
                    Msg = Msg & "<table width='80%' border='0' cellpadding='0' cellspacing='0' bgcolor='white'>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<td><h1><center><span style='color:#0000FF'><u>Nytt spot dxcluster bandfilter från: " & def(7) & "</u></span></center></h1></td>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    ' Now() is local time, rendered with the current culture's date and time
                    ' format when concatenated into the text.
                    Msg = Msg & "<th><b><h2><center> Tid:" & Now() & "</h2></center><b></th>"
                    Msg = Msg & "</tr>"

                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center>" & spot & "</h2></center></b></th>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "</table></body></html>"
                    mail.Body = Msg
                    ' Send is synchronous, so the calling thread waits until the server accepts
                    ' the message or an exception is raised.
                    SmtpMail.Send(mail)

                    ' Leaving here keeps the plain-text send below from also running, so each call
                    ' produces at most one message.
                    Exit Sub
                End If
                mail.Body = "DXspot från dxcluster från:" & def(7) & " " & Now() & "   " & spot

                SmtpMail.Send(mail)
            End If

        Catch
            ' A Catch with no variable takes every exception from the block; Err.Number supplies
            ' the code shown to the user.
            MsgBox("FEL SAND SMTP   " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as sendmailband, but sender, recipient and subject come from the
    ''' from, till and head arguments; the guard above them still requires smtp(5) and smtp(6) to be
    ''' set.
    ''' </summary>
    Public Sub sendmailcallband(till, from, head, spot, band)

        Try

            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then

            Else


                Dim SmtpMail As New SmtpClient
                Dim mail As New MailMessage()
                Dim sUsername As String = smtp(3)
                Dim sPassword As String = smtp(4)

                spot = Replace(spot, ">", " ")
                spot = Replace(spot, "<", " ")

                If sUsername <> "" And sPassword <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(sUsername, sPassword)
                End If

                SmtpMail.Port = smtp(2)
                SmtpMail.Host = smtp(1)

                ' To.Add accepts a comma-separated list, so till can name several recipients; a
                ' malformed address in from or till throws into the Catch.
                mail.From = New MailAddress(from)
                mail.To.Add(till)


                mail.Subject = head

                If smtp(17) = True Then
                    mail.IsBodyHtml = True
                    Dim Msg As String = ""
                    Msg = Msg & "<html><body><p></p>"
                    Msg = Msg & "<table width='80%' border='0' cellpadding='0' cellspacing='0' bgcolor='white'>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<td><h1><center><span style='color:#0000FF'><u>Nytt spot dxcluster bandfilter från: " & def(7) & "</u></span></center></h1></td>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center> Tid:" & Now() & "</h2></center><b></th>"
                    Msg = Msg & "</tr>"

                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center>" & spot & "</h2></center></b></th>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "</table></body></html>"
                    mail.Body = Msg
                    SmtpMail.Send(mail)

                    Exit Sub
                End If

                mail.Body = "DXspot från dxcluster från:" & def(1) & " " & Now() & "   " & spot

                SmtpMail.Send(mail)
            End If

        Catch
            ' The recipient is put into the error text so a failure can be tied to one address.
            MsgBox("FEL SAND SMTP sendmailcallband till:  " & till & "   " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a plain-text message only: smtp(17) is not consulted and the spot text goes out
    ''' without the angle-bracket replacement.
    ''' </summary>
    Public Sub sendsms(till, from, head, spot, band)

        'Skickar ett sms

        Try

            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then

            Else


                Dim SmtpMail As New SmtpClient
                Dim mail As New MailMessage()
                Dim sUsername As String = smtp(3)
                Dim sPassword As String = smtp(4)

                If sUsername <> "" And sPassword <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(sUsername, sPassword)
                End If

                SmtpMail.Port = smtp(2)
                SmtpMail.Host = smtp(1)

                mail.From = New MailAddress(from)
                mail.To.Add(till)


                mail.Subject = head

                ' The body is one line made of def(7), the time, three spaces and the spot; with
                ' def(7) = "X" it reads "DXspot från dxcluster från:X <time>   <spot>".
                mail.Body = "DXspot från dxcluster från:" & def(7) & " " & Now() & "   " & spot

                SmtpMail.Send(mail)
            End If

        Catch
            MsgBox("FEL SAND SMTP SMS sendmailcallband till: " & till & "   " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the same steps and settings as sendmailband: fixed addresses and subject from smtp,
    ''' with an HTML or plain body chosen by smtp(17).
    ''' </summary>
    Public Sub sendmailband2(spot, band)

        'Skickar varje spot enskilt och vänta ej på vidare spottar

        Try

            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then

            Else


                Dim SmtpMail As New SmtpClient
                Dim mail As New MailMessage()
                Dim sUsername As String = smtp(3)
                Dim sPassword As String = smtp(4)


                spot = Replace(spot, ">", " ")
                spot = Replace(spot, "<", " ")


                If sUsername <> "" And sPassword <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(sUsername, sPassword)
                End If

                SmtpMail.Port = smtp(2)
                SmtpMail.Host = smtp(1)

                mail.From = New MailAddress(smtp(5))
                mail.To.Add(smtp(6))
                mail.Subject = smtp(16)

                If smtp(17) = True Then
                    mail.IsBodyHtml = True
                    Dim Msg As String = ""
                    Msg = Msg & "<html><body><p></p>"
                    Msg = Msg & "<table width='80%' border='0' cellpadding='0' cellspacing='0' bgcolor='white'>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<td><h1><center><span style='color:#0000FF'><u>Nytt spot dxcluster bandfilter från: " & def(7) & "</u></span></center></h1></td>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center> Tid:" & Now() & "</h2></center><b></th>"
                    Msg = Msg & "</tr>"

                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center>" & spot & "</h2></center></b></th>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "</table></body></html>"
                    mail.Body = Msg
                    SmtpMail.Send(mail)

                    Exit Sub
                End If
                mail.Body = "DXspot från dxcluster från:" & def(7) & " " & Now() & "   " & spot

                SmtpMail.Send(mail)
            End If

        Catch
            MsgBox("FEL SAND SMTP   " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Like sendmailband, but the message is marked High priority and IsBodyHtml is set before the
    ''' format choice, so both body forms go out with that flag set.
    ''' </summary>
    Public Sub sendmailbandsm(spot, band)

        'Skickar varje spot enskilt och vänta ej på vidare spottar

        Try

            If smtp(1) = "" Or smtp(2) = "" Or smtp(5) = "" Or smtp(6) = "" Then

            Else


                Dim SmtpMail As New SmtpClient
                Dim mail As New MailMessage()
                Dim sUsername As String = smtp(3)
                Dim sPassword As String = smtp(4)


                spot = Replace(spot, ">", " ")
                spot = Replace(spot, "<", " ")

                If sUsername <> "" And sPassword <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(sUsername, sPassword)
                End If

                SmtpMail.Port = smtp(2)
                SmtpMail.Host = smtp(1)

                mail.From = New MailAddress(smtp(5))
                mail.To.Add(smtp(6))

                mail.Subject = smtp(16)

                mail.IsBodyHtml = True

                ' MailPriority.High sets the message's priority headers, which mail clients can
                ' use to flag it.
                mail.Priority = MailPriority.High
                If smtp(17) = True Then
                    Dim Msg As String = ""
                    Msg = Msg & "<html><body><p></p>"
                    Msg = Msg & "<table width='80%' border='0' cellpadding='0' cellspacing='0' bgcolor='white'>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<td><h1><center><span style='color:#0000FF'><u>Nytt spot dxcluster bandfilter från: " & def(7) & "</u></span></center></h1></td>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center> Tid:" & Now() & "</h2></center><b></th>"
                    Msg = Msg & "</tr>"

                    Msg = Msg & "<br>"
                    Msg = Msg & "<tr>"
                    Msg = Msg & "<th><b><h2><center>" & spot & "</h2></center></b></th>"
                    Msg = Msg & "</tr>"
                    Msg = Msg & "</table></body></html>"
                    mail.Body = Msg
                    SmtpMail.Send(mail)

                    Exit Sub
                End If

                mail.Body = "DXspot från dxcluster från:" & def(7) & " " & Now() & "   " & spot

                SmtpMail.Send(mail)
            End If

        Catch
            MsgBox("FEL SAND SMTP   " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Paints each tab header's text centred in its tab rectangle: the selected tab in blue with a
    ''' bold copy of the control's font, the others in black with e.Font.
    ''' </summary>
    Private Sub TabControl_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        ' e.Index picks the tab being painted; the handler runs once per tab header.
        Dim _TabPage As TabPage = Me.TabControl1.TabPages(e.Index)
        Dim _TabRect As Rectangle = Me.TabControl1.GetTabRect(e.Index)

        Dim blackBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim blueBrush As SolidBrush = New SolidBrush(Color.Blue)

        Dim _StringFlags As StringFormat = New StringFormat()
        _StringFlags.Alignment = StringAlignment.Center
        _StringFlags.LineAlignment = StringAlignment.Center

        ' e.State is a set of flags; masking it with Selected is non-zero, and so True, only when
        ' the tab being painted is the selected one.
        If Convert.ToBoolean(e.State And DrawItemState.Selected) Then
            ' A new bold font is built on every paint from the control's font name and size, and
            ' released after drawing.
            Dim _FontBold As Font = New Font(Me.TabControl1.Font.Name, Me.TabControl1.Font.Size, FontStyle.Bold)

            e.Graphics.DrawString(_TabPage.Text, _FontBold, blueBrush, _TabRect, _StringFlags)
            _FontBold.Dispose()
        Else
            e.Graphics.DrawString(_TabPage.Text, e.Font, blackBrush, _TabRect, _StringFlags)
        End If

        ' The brushes and StringFormat are created on every paint and disposed here, so each call
        ' releases what it made.
        blackBrush.Dispose()
        blueBrush.Dispose()
        _StringFlags.Dispose()
    End Sub

    Private Sub Button19_Click_4(sender As Object, e As EventArgs)

    End Sub


    Private Sub MagnetometerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MagnetometerToolStripMenuItem.Click
        ' Process.Start is given whatever lankar(16) holds; an exception from it is not caught in
        ' this handler.
        Call Process.Start(lankar(16))
    End Sub
    Public Sub updateramagnetometer()

    End Sub

    ''' <summary>
    ''' Each click builds a new MenuStrip with items "Menu Item0" to "Menu Item2", each holding
    ''' sub-items "Inner Menu Item 0" to "Inner Menu Item 3", and adds it to the form; repeated
    ''' clicks add further strips.
    ''' </summary>
    Private Sub Button19_Click_5(sender As Object, e As EventArgs) Handles Button19.Click

        Dim mnuStrip As New MenuStrip
        Dim mnuItem As ToolStripMenuItem
        Dim mnuSubItem As ToolStripMenuItem
        Dim i As Integer, j As Integer

        For i = 0 To 2 'Loop 3 times. Once for each main menu item.
            mnuItem = New ToolStripMenuItem(String.Format("Menu Item{0}", i.ToString))

            For j = 0 To 3 'Loop 4 times. Once for each sub menu item.
                mnuSubItem = New ToolStripMenuItem(String.Format("Inner Menu Item {0}", j.ToString))
                mnuItem.DropDownItems.Add(mnuSubItem)
            Next

            mnuStrip.Items.Add(mnuItem)
        Next
        ' Adding the strip to Me.Controls is what makes it appear; until then it exists only in
        ' memory.
        Me.Controls.Add(mnuStrip)

    End Sub

    Private Sub SpaceWeatherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaceWeatherToolStripMenuItem.Click
        ' Works as the magnetometer item does, passing lankar(17) to Process.Start.
        Call Process.Start(lankar(17))
    End Sub

    ''' <summary>
    ''' Appends the integers 1 to 10 as separate items after whatever ListBox1 already holds;
    ''' existing items are kept.
    ''' </summary>
    Private Sub Button20_Click_3(sender As Object, e As EventArgs)
        Dim i As Integer

        For i = 1 To 10

            Me.ListBox1.Items.Add(i)

        Next i
    End Sub

    Private Sub WebBrowser1_DocumentCompleted_1(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

    End Sub
End Class

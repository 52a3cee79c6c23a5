' Collects a bug report, question or suggestion and emails it. On load it asks once for consent,
' stored in settings, then sets the default category and the attachment filter. The send button
' fetches and caches the public IP address, builds a subject from the category, builds a body from
' the message, contact and IP text, attaches any chosen file, and sends over SMTP with SSL on port
' 587. Label6's text doubles as state: the placeholder means no attachment, and anything else is a
' file path.
Imports System.Net
Imports System.Net.Mail
Public Class SendReport

    Private Sub SendReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' License 0 means the user has not agreed yet. No closes the form and leaves it at 0, so
        ' the prompt shows again on the next open; Yes sets it to 1 and it never shows again.
        If My.Settings.license = 0 Then ' If is zerp, MsgBox wasn't shown, first load
            Dim ask As MsgBoxResult
            ask = MsgBox("Sending feedback you agree program to collect non-identifiable information such as your IP address. This is done to ensure the program works as planned and is no subject to abuse. If you do not agree with this, press no. This message shows only once, read the README.txt for more!", MsgBoxStyle.YesNo, "Please agree before continuing")
            If ask = MsgBoxResult.Yes Then
                MsgBox("Sending a message may take a while, depending to your file size and your connnections speed. It WILL send it, so wait calmy.")
            Else
                Close()
                Exit Sub
            End If
            My.Settings.license = 1
            My.Settings.Save()
            My.Settings.Reload()
        End If
        ' The detail box starts disabled because the default category "Bubbles Bug" is not one of
        ' the three that take a subject detail.
        TextBox1.Enabled = False
        ComboBox1.Text = "Bubbles Bug"
        ' This limits attachments to picture files, and Label6_Click opens this dialog.
        OpenFileDialog1.Filter = "Picture files (*.png, *.jpg, *.bmp, *.gif, *.jpeg)|*.png;*.jpg;*.bmp;*.gif;*.jpeg"
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' "0" marks that no address is cached yet; after the first lookup the saved text is
            ' reused, so later sends skip the web request.
            If My.Settings.myip = "0" Then
                'http://www.whatismyip.com/automation/n09230945.asp
                Dim req As HttpWebRequest = HttpWebRequest.Create("http://whatismyip.com/automation/n09230945.asp")
                Dim response As HttpWebResponse = req.GetResponse()
                Dim respStream As IO.Stream = response.GetResponseStream()
                Dim sr As IO.StreamReader = New IO.StreamReader(respStream)
                ' The whole response body becomes the address text shown on Main and added to
                ' every mail body.
                Main.ipaddress.Text = sr.ReadToEnd()
                response.Close()
                My.Settings.myip = Main.ipaddress.Text
                My.Settings.Save()
                My.Settings.Reload()
            End If
            Dim mail As MailMessage
            Dim SmtpServer As New SmtpClient()
            ' Progress values are set between steps only as a rough indicator, and they reset to 0
            ' after either success or failure.
            ProgressBar2.Value = 10
            ProgressBar2.Value = 20
            SmtpServer.Credentials = New Net.NetworkCredential("reports@mail.example", My.Settings.reportspassword)
            ProgressBar2.Value = 30
            SmtpServer.Port = 587
            ProgressBar2.Value = 40
            SmtpServer.Host = "smtp.gmail.com"
            ProgressBar2.Value = 50
            SmtpServer.EnableSsl = True
            ProgressBar2.Value = 60
            mail = New MailMessage()
            mail.From = New MailAddress("reports@mail.example")
            ProgressBar2.Value = 70
            mail.To.Add("developer@mail.example")
            ' Example: with "Question" and detail "crash", the subject is "SevenScreensaverEditor:
            ' Question: crash"; with "Bubbles Bug" the detail text is left out.
            If ComboBox1.Text = "Other" Or ComboBox1.Text = "Question" Or ComboBox1.Text = "Suggestion" Then
                TextBox1.Enabled = True
                mail.Subject = "SevenScreensaverEditor: " + ComboBox1.Text + ": " + TextBox1.Text
                ProgressBar2.Value = 80
            Else
                TextBox1.Enabled = False
                mail.Subject = "SevenScreensaverEditor: " + ComboBox1.Text
                ProgressBar2.Value = 80
            End If
            ' With TextBox3 empty, the body is the message, a blank line, then the IP; otherwise
            ' the TextBox3 text sits on its own line before the IP.
            If TextBox3.Text = "" Then
                mail.Body = RichTextBox1.Text + vbCrLf + vbCrLf + Main.ipaddress.Text
                ProgressBar2.Value = 90
            Else
                mail.Body = RichTextBox1.Text + vbCrLf + vbCrLf + TextBox3.Text + vbCrLf + Main.ipaddress.Text
                ProgressBar2.Value = 90
            End If
            ' The placeholder text means no file was chosen; any other text is passed to
            ' Attachment as a path.
            If Label6.Text = "Click to browse and again to remove" Then

            Else
                Dim attachment As System.Net.Mail.Attachment
                attachment = New System.Net.Mail.Attachment(Label6.Text)
                mail.Attachments.Add(attachment)
            End If


            ' Any failure from the IP lookup through Send lands in the Catch, so the user sees the
            ' same message whatever went wrong.
            SmtpServer.Send(mail)
            mail.Dispose()
            ProgressBar2.Value = 100
            MsgBox("Mail sent succesfully!", MsgBoxStyle.Information)
            ProgressBar2.Value = 0
        Catch ex As Exception
            MsgBox("Failed to send E-Mail! Be sure that are connected to internet", MsgBoxStyle.Critical)
            ProgressBar2.Value = 0
        End Try
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        ' A click toggles: the placeholder opens the dialog, and a cancelled dialog leaves the
        ' placeholder; a path is cleared back to the placeholder.
        If Label6.Text = "Click to browse and again to remove" Then
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Label6.Text = OpenFileDialog1.FileName
            End If
        Else
            Label6.Text = "Click to browse and again to remove"
        End If
    End Sub

    Private Sub SendReport_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover
        ' Hover only enables the box and never disables it; disabling happens on selection change.
        If ComboBox1.Text = "Other" Or ComboBox1.Text = "Question" Or ComboBox1.Text = "Suggestion" Then
            TextBox1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "Other" Or ComboBox1.Text = "Question" Or ComboBox1.Text = "Suggestion" Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub
End Class

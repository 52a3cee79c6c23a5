Public Class ReportTests
    ' Opens a new report form from "Click here" on the Bubbles editor, as a user does.
    Private Shared Sub OpenReport()
        Ui.Post(Sub()
                    Ui.Forms.SendReport.Close()
                    Ui.Forms.Main.Show()
                    Ui.Raise(Ui.Forms.Main.Label12, "Click")
                End Sub)
    End Sub

    ' Fills the form, clicks Send Report and returns the box's text and the mail that arrived.
    Private Shared Function Send(ByVal type As String, ByVal what As String, ByVal nickname As String, ByVal attachment As String) As String()
        Dim before As String() = Ui.Mails()
        Ui.Post(Sub()
                    Dim report = Ui.Forms.SendReport
                    report.ComboBox1.Text = type
                    report.TextBox1.Text = what
                    report.TextBox3.Text = nickname
                    report.RichTextBox1.Text = "It stops at once."
                    If attachment IsNot Nothing Then report.Label6.Text = attachment
                    report.Button1.PerformClick()
                End Sub)
        Dim box As String = Ui.Answer(DialogResult.OK, 30000)
        Return {box, String.Join("", Ui.Mails().Except(before).Select(Function(mail) File.ReadAllText(mail)))}
    End Function

    <Fact>
    Public Sub SendReportMailsTextAddressAndPicture()
        Ui.Start()
        Ui.Run(Sub()
                   Ui.Settings.license = "0"
                   Ui.Settings.myip = "0"
               End Sub)
        OpenReport()
        Assert.Contains("Sending feedback you agree", Ui.Answer(DialogResult.Yes))
        Assert.Contains("Sending a message may take a while", Ui.Answer(DialogResult.OK))
        Dim picture As String = Path.Combine(Path.GetTempPath(), "report.png")
        Using image As New Drawing.Bitmap(4, 4)
            image.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim sent As String() = Send("Question", "install", "Nick", picture)
        Assert.Contains("Mail sent succesfully!", sent(0))
        Assert.Contains("Subject: SevenScreensaverEditor: Question: install", sent(1))
        Assert.Contains("It stops at once." & vbLf & vbLf & "Nick" & vbLf & "127.0.0.1", sent(1))
        Assert.Contains("content-disposition: attachment; filename=report.png", sent(1))
        Assert.Equal("127.0.0.1", Ui.Run(Function() Ui.Settings.myip))
        ' A later start shows the kept address.
        Assert.Equal("127.0.0.1", Ui.Run(Function()
                                             Dim later As New SevenScreensaverEditor.Main()
                                             later.Show()
                                             later.Hide()
                                             Return later.ipaddress.Text
                                         End Function))
    End Sub

    <Fact>
    Public Sub SubjectBodyAndFailedSend()
        Ui.Start()
        Ui.Run(Sub()
                   Ui.Settings.license = "1"
                   Ui.Settings.myip = "127.0.0.1"
                   Ui.Forms.Main.ipaddress.Text = "127.0.0.1"
               End Sub)
        OpenReport()
        ' A later open, with consent given before, is set up as the first one.
        Assert.True(Ui.Run(Function() Ui.Forms.SendReport.ComboBox1.Text = "Bubbles Bug" And Not Ui.Forms.SendReport.TextBox1.Enabled))
        Assert.Contains("*.png", Ui.Run(Function() Ui.Forms.SendReport.OpenFileDialog1.Filter))
        ' Only Other, Question and Suggestion put the text box in the subject; no nickname, no line.
        Dim sent As String() = Send("Mystify Bug", "ignored", "", Nothing)
        Assert.Contains("Subject: SevenScreensaverEditor: Mystify Bug" & vbLf, sent(1))
        Assert.Contains("It stops at once." & vbLf & vbLf & "127.0.0.1", sent(1))
        Dim stubs As String = Path.Combine(Path.GetDirectoryName(GetType(ReportTests).Assembly.Location), "..", "..", "..", "..", "stubs")
        Dim server As Process = Process.GetProcessById(CInt(File.ReadAllText("/tmp/sevenscreensaver-stubs/servers.pid")))
        server.Kill()
        server.WaitForExit()
        Try
            sent = Send("Other", "install", "Nick", Nothing)
            Assert.Contains("Failed to send E-Mail!", sent(0))
            Assert.Equal("", sent(1))
            ' With no address kept, the failed lookup is said the same way.
            Ui.Run(Sub() Ui.Settings.myip = "0")
            Assert.Contains("Failed to send E-Mail!", Send("Other", "install", "Nick", Nothing)(0))
        Finally
            Process.Start("bash", Path.Combine(stubs, "start")).WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub ConsentNoClosesTheFormAndAsksAgain()
        Ui.Start()
        Ui.Run(Sub() Ui.Settings.license = "0")
        For Each time As Integer In {1, 2}
            OpenReport()
            Assert.Contains("Sending feedback you agree", Ui.Answer(DialogResult.No))
            Ui.Wait(200)
            Assert.False(Ui.Run(Function() Application.OpenForms.OfType(Of SevenScreensaverEditor.SendReport)().Any(Function(report) report.Visible)))
            Assert.Equal("0", Ui.Run(Function() Ui.Settings.license))
        Next
    End Sub
End Class

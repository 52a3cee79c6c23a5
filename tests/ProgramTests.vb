Public Class ProgramTests
    <Fact>
    Public Sub StartShowsTheBubblesEditorAndWritesTheBatch()
        Dim main As Form = Ui.Start()
        Assert.IsType(Of SevenScreensaverEditor.Main)(main)
        Assert.True(Ui.Run(Function() main.Visible))
        Dim batch As String = Ui.Run(Function() Ui.Forms.Main.TempDir.Text) & "\KillEveryCMDProcess.bat"
        ' It ends only the cmd.exe processes that this program started.
        Dim ending As String = "wmic process where ""name='cmd.exe' and ParentProcessId=" & Process.GetCurrentProcess().Id & """ call terminate"
        Assert.Equal({"@echo off"}.Concat(Enumerable.Repeat(ending, 6)), File.ReadAllLines(batch))
    End Sub

    <Fact>
    Public Sub FirstStartMailsOnce()
        Ui.Start()
        Ui.Run(Sub() Ui.Settings.firstrun = "0")
        Dim before As String() = Ui.Mails()
        Ui.Run(Sub() Call New SevenScreensaverEditor.Main().Show())
        Dim sent As String() = Ui.Mails().Except(before).ToArray()
        Assert.Single(sent)
        Assert.Contains("Subject: SevenScreensaverEditor Used!", File.ReadAllText(sent(0)))
        Assert.Equal("1", Ui.Run(Function() Ui.Settings.firstrun))
        Ui.Run(Sub() Call New SevenScreensaverEditor.Main().Show())
        Assert.Equal(before.Length + 1, Ui.Mails().Length)
    End Sub

    <Fact>
    Public Sub SecondStartInARowShowsTheWindowAgain()
        Dim home As String = Path.Combine(Path.GetTempPath(), "second-start")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        For start As Integer = 1 To 2
            Dim info As New ProcessStartInfo("mono", """" & GetType(SevenScreensaverEditor.Main).Assembly.Location & """")
            info.UseShellExecute = False
            info.RedirectStandardError = True
            info.EnvironmentVariables("HOME") = home
            Using program As Process = Process.Start(info)
                Assert.False(program.WaitForExit(6000))
                program.Kill()
                Assert.DoesNotContain("Exception", program.StandardError.ReadToEnd())
            End Using
            ' The first start saved firstrun; the settings it did not assign keep their "0".
            Dim saved As String = File.ReadAllText(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single())
            For Each setting As String In {"firstrun""[^>]*>\s*<value>1<", "license""[^>]*>\s*<value>0<", "myip""[^>]*>\s*<value>0<"}
                Assert.Matches("name=""" & setting, saved)
            Next
        Next
    End Sub

    <Fact>
    Public Sub EditorButtonsSwitchEditors()
        Ui.Start()
        Ui.Run(Sub()
                   Ui.Forms.Main.Show()
                   Ui.Forms.Main.Button2.PerformClick()
               End Sub)
        Assert.True(Ui.Run(Function() Ui.Forms.Main2.Visible And Not Ui.Forms.Main.Visible))
        Ui.Run(Sub() Ui.Forms.Main2.Button3.PerformClick())
        Assert.True(Ui.Run(Function() Ui.Forms.Main3.Visible And Not Ui.Forms.Main2.Visible))
        Ui.Run(Sub() Ui.Forms.Main3.Button1.PerformClick())
        Assert.True(Ui.Run(Function() Ui.Forms.Main.Visible And Not Ui.Forms.Main3.Visible))
    End Sub

    <Fact>
    Public Sub ViewShowsEachScreensaverWithItsValues()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main, "Glassy (Big)")
        Ui.SetPreset(Function() Ui.Forms.Main2, "Stuffy")
        Ui.SetPreset(Function() Ui.Forms.Main3, "Meteor")
        Dim screen As New StringWriter()
        Dim console As TextWriter = System.Console.Out
        System.Console.SetOut(screen)
        Try
            Ui.Run(Sub()
                       Ui.Forms.Main.ViewB.PerformClick()
                       Ui.Forms.Main2.ViewB.PerformClick()
                       Ui.Forms.Main3.ViewB.PerformClick()
                   End Sub)
            ' Run does not wait for a screensaver, so its line comes a moment later.
            Ui.Wait(1000)
        Finally
            System.Console.SetOut(console)
        End Try
        Assert.Equal({"Bubbles: Radius=1120000000 ShowShadows=1", "Mystify: Blur=1 LineWidth=1050000000 NumLines=15", "Ribbons: Blur=1 NumRibbons=4 RibbonWidth=1070000000"},
                     screen.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).OrderBy(Function(line) line))
    End Sub
End Class

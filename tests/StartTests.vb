Public Class StartTests
    <Fact>
    Public Sub StartShowsTheBubblesEditorAndWritesTheBatch()
        Dim main As Form = Ui.Start()
        Assert.IsType(Of SevenScreensaverEditor.Main)(main)
        Assert.True(Ui.Run(Function() main.Visible))
        Dim batch As String = Ui.Run(Function() Ui.Forms.Main.TempDir.Text) & "\KillEveryCMDProcess.bat"
        Assert.Equal({"@echo off", "taskkill /f /IM cmd.exe", "taskkill /f /IM cmd.exe", "taskkill /f /IM cmd.exe", "taskkill /f /IM cmd.exe", "taskkill /f /IM cmd.exe", "taskkill /f /IM cmd.exe"}, File.ReadAllLines(batch))
    End Sub
End Class

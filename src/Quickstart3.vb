''' <summary>
''' Step three: runs BubblesStyle.bat and BubblesSize.bat, which steps one and two wrote, then
''' closes.
''' </summary>
Public Class Quickstart3
  Dim shell

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    shell = CreateObject("wscript.shell")
    shell.run(Main.TempDir.Text + "\BubblesStyle.bat", AppWinStyle.Hide, True)
    shell.run(Main.TempDir.Text + "\BubblesSize.bat", AppWinStyle.Hide, True)
    shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
    shell = Nothing
    Close()
  End Sub
End Class

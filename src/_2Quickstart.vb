''' <summary>
''' The Mystify guide: writes NumLines for the chosen size, mapped as Main2 maps it, then closes.
''' </summary>
Public Class _2Quickstart
  Dim shell

  Private Sub _2Quickstart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ComboBox1.Text = "Medium"
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Dim Number As String = ""
    If ComboBox1.Text = "Small" Then
      Number = "10"
    End If
    If ComboBox1.Text = "Medium" Then
      Number = "40"
    End If
    If ComboBox1.Text = "Big" Then
      Number = "80"
    End If
    shell = CreateObject("wscript.shell")
    shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /t REG_DWORD_LITTLE_ENDIAN  /d " & Number & " /f", AppWinStyle.Hide, True)
    shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
    shell = Nothing
    Close()
  End Sub
End Class

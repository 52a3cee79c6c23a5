''' <summary>
''' Follows Quickstart: lets the user pick a bubble size and, on Button1, writes BubblesSize.bat in
''' the folder named by Main.TempDir holding one reg.exe command that sets the Bubbles Radius DWORD
''' to the number tied to the chosen entry, then shows Quickstart3 and hides itself. Closing the
''' form deletes that file.
''' </summary>
Public Class Quickstart2
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  Private Sub Quickstart2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If My.Computer.FileSystem.FileExists(Main.TempDir.Text + "\BubblesSize.bat") Then
      My.Computer.FileSystem.DeleteFile(Main.TempDir.Text + "\BubblesSize.bat")
    End If
  End Sub

  Private Sub Quickstart2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Normal is preselected, so Button1 writes a file even if the user never touches the box.
    ComboBox1.Text = "Normal"
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Removing any earlier file keeps the append-mode writers below from stacking a second Radius
    ' line after repeated clicks.
    If My.Computer.FileSystem.FileExists(Main.TempDir.Text + "\BubblesSize.bat") Then
      My.Computer.FileSystem.DeleteFile(Main.TempDir.Text + "\BubblesSize.bat")
    End If

    ' Each branch needs an exact text match; typed text matching none of the five names writes no
    ' file, yet the form still moves on to Quickstart3.
    If ComboBox1.Text = "Tiny" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesSize.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1100000000 /f")
      writer.Close()
    End If

    If ComboBox1.Text = "Small" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesSize.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1101111000 /f")
      writer.Close()
    End If

    If ComboBox1.Text = "Normal" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesSize.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1115000000 /f")
      writer.Close()
    End If

    If ComboBox1.Text = "Big" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesSize.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1120000000 /f")
      writer.Close()
    End If

    If ComboBox1.Text = "Huge" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesSize.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1130000000 /f")
      writer.Close()
    End If

    ' Hide does not raise FormClosing, so BubblesSize.bat remains on disk after this step.
    Quickstart3.Show()
    Me.Hide()
  End Sub
End Class

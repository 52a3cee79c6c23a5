''' <summary>
''' Lets the user pick a bubble material and, on Button1, writes BubblesStyle.bat in the folder
''' named by Main.TempDir with one reg.exe command setting the Bubbles MaterialGlass value (1 for
''' Glassy, 0 for Metallic), then shows Quickstart2 and hides itself.
''' </summary>
Public Class Quickstart

  Dim FileSysteem As Object

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  ''' <summary>
  ''' Hiding this form does not raise FormClosing, so the batch file stays on disk after Button1;
  ''' only closing the form removes it.
  ''' </summary>
  Private Sub Quickstart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    FileSysteem = My.Computer.FileSystem
    If FileSysteem.FileExists(Main.TempDir.Text + "\BubblesStyle.bat") Then
      FileSysteem.DeleteFile(Main.TempDir.Text + "\BubblesStyle.bat")
    End If
  End Sub

  Private Sub Quickstart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ComboBox1.Text = "Glassy"
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    FileSysteem = My.Computer.FileSystem
    ' Deleting first means the append-mode writer below leaves exactly one command line, even
    ' after repeated clicks.
    If FileSysteem.FileExists(Main.TempDir.Text + "\BubblesStyle.bat") Then
      FileSysteem.DeleteFile(Main.TempDir.Text + "\BubblesStyle.bat")
    End If

    If ComboBox1.Text = "Glassy" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesStyle.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d 1 /f")
      writer.Close()
    End If

    If ComboBox1.Text = "Metallic" Then
      Dim writer As New System.IO.StreamWriter(Main.TempDir.Text + "\BubblesStyle.bat", True)
      writer.WriteLine("cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d 0 /f")
      writer.Close()
    End If

    Quickstart2.Show()
    Me.Hide()

  End Sub
End Class

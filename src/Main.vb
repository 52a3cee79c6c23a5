Imports System.Net.Mail
Imports System.IO

''' <summary>
''' Main edits the Bubbles screensaver values under HKCU by running reg.exe through WScript.Shell.
''' It also opens the Mystify and Ribbons editors (Main2, Main3).
''' </summary>
Public Class Main

    ''' <summary>
    ''' Shared by Main_Load, Main_FormClosing and the end of SetB_Click. The preset branches declare
    ''' their own local shell, which hides this field inside those blocks.
    ''' </summary>
    Dim shell As Object


    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Bcg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bcg.MouseEnter
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "0"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "1"
        End If
    End Sub

    Private Sub Bcg_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bcg.MouseHover
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "1"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "0"
        End If
    End Sub

    Private Sub Bcg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bcg.MouseLeave
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "0"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "1"
        End If
    End Sub

    Private Sub Bcg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bcg.SelectedIndexChanged
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "0"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "1"
        End If
    End Sub

    Private Sub QGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QGB.Click
        Quickstart.Show()
    End Sub

    ''' <summary>
    ''' Removes the batch written by Main_Load, so a fresh one is written on the next start.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim file = My.Computer.FileSystem
        If file.FileExists(TempDir.Text & "\KillEveryCMDProcess.bat") Then
            file.DeleteFile(TempDir.Text & "\KillEveryCMDProcess.bat")
        End If
        shell = CreateObject("wscript.shell")
        ' taskkill matches only a process whose image name is exactly this string.
        shell.run("cmd.exe /s /c @echo off && taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell.run("cmd.exe /s /c @echo off && taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell.run("cmd.exe /s /c @echo off && taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell.run("cmd.exe /s /c @echo off && taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell = Nothing
        End
    End Sub


    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every path to the batch is built from this label's text, so it has to be set before
        ' anything below that touches the batch.
        TempDir.Text = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim file = My.Computer.FileSystem
        Preset.Text = "Default"
        BStyle.Enabled = False
        BCC.Enabled = False
        Bradius.Enabled = False
        Bcg.Enabled = False
        Shadw.Enabled = False
        BoS.Enabled = False

        If file.FileExists(TempDir.Text & "\KillEveryCMDProcess.bat") Then
            file.DeleteFile(TempDir.Text & "\KillEveryCMDProcess.bat")
        End If
        ' The writer opens in append mode, so the delete just above is what keeps the batch at
        ' exactly these seven lines. Without it, every launch would add another copy.
        Dim writer As New StreamWriter(TempDir.Text & "\KillEveryCMDProcess.bat", True)
        writer.WriteLine("@echo off")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.Close()
        ' When the setting is 0, the label keeps its designer text "ipadd".
        If My.Settings.myip = "0" Then
        Else
            ipaddress.Text = My.Settings.myip
        End If
        ' This runs once per user settings store. The flag is saved only after Send returns. If
        ' sending throws, the flag stays "0" and the rest of this handler is skipped (registry
        ' keys, Button1), and the next launch tries again.
        If My.Settings.firstrun = "0" Then
            RichTextBox1.Text = "This is automaticly sended message!" & vbNewLine & vbNewLine & "Someone used SevenScreensaverEditor first time!"
            Dim SmtpSender As New SmtpClient
            SmtpSender.Credentials = New System.Net.NetworkCredential("sender@mail.example", My.Settings.senderpassword)
            SmtpSender.Port = 587
            SmtpSender.Host = "smtp.gmail.com"
            SmtpSender.EnableSsl = True
            Dim MyMail As New MailMessage
            MyMail.From = New System.Net.Mail.MailAddress("sender@mail.example")
            MyMail.To.Add("owner@mail.example")
            MyMail.Subject = "SevenScreensaverEditor Used!"
            MyMail.Body = RichTextBox1.Text
            SmtpSender.Send(MyMail)
            My.Settings.firstrun = "1"
            My.Settings.Save()
            ' Save stores the flag first, so Reload reads back the stored "1".
            My.Settings.Reload()
        End If
        shell = CreateObject("wscript.shell")
        ' Without /v, reg ADD creates the key only. These two lines make sure the Screen 1 and
        ' Screen 2 subkeys exist, and leave existing values alone.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles\Screen 1""", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles\Screen 2""", AppWinStyle.Hide, True)
        shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
        Button1.Enabled = False
    End Sub

    Private Sub SetB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetB.Click

        ' Each preset first deletes all six values. This stops values left by an earlier preset or
        ' Custom run from mixing into the new one. A preset then adds only the values it needs, so
        ' "Default" leaves all six absent.
        If Preset.Text = "Default" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)

            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)

            shell = Nothing
        End If


        If Preset.Text = "Glassy (Big)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            ' Glassy presets do not write MaterialGlass, so it stays absent after the delete
            ' above. Metallic presets write it as 0.
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN  /d 1120000000 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)

            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)

            shell = Nothing
        End If
        If Preset.Text = "Glassy (Medium)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1110000000 /f", AppWinStyle.Hide, True)
            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing
        End If
        If Preset.Text = "Glassy (Small)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1070000000 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)
            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing
        End If
        If Preset.Text = "Metallic (Big)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d 0 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1120000000 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)
            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing
        End If
        If Preset.Text = "Metallic (Medium)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d 0 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1110000000 /f", AppWinStyle.Hide, True)
            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing
        End If
        If Preset.Text = "Metallic (Small)" Then
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d 0 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d 1070000000 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d 1 /f", AppWinStyle.Hide, True)
            shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing
        End If
        ' Each DELETE is waited for, so the six deletes have ended when this handler returns. The
        ' ADDs are left to CustomB one interval (1500 ms) later. ViewB stays disabled until that
        ' tick has run.
        If Preset.Text = "Custom" Then
            ' BStyle, Bcg and Shadw are drop-down lists whose holders stay empty until a Yes/No or
            ' style is picked. This check therefore also catches those, not just blank text. BoS,
            ' BCC and Bradius accept typed text, and that text is checked only later in
            ' CustomB_Tick.
            If BoS.Text = "" Or BCC.Text = "" Or TextBox3.Text = "" Or TextBox1.Text = "" Or Bradius.Text = "" Or TextBox2.Text = "" Then
                MsgBox("Please fill every field")
                Exit Sub
            End If
            Dim shell As Object = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /f", AppWinStyle.Hide, True)
            shell = Nothing
            ViewB.Enabled = False
            CustomB.Start()
        End If
        ' Runs after every preset, including Custom. For Custom, the ADDs started later by CustomB
        ' then run the batch once more.
        shell = CreateObject("wscript.shell")
        shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
    End Sub

    ''' <summary>
    ''' Starts the system bubbles screensaver so the values just written can be seen. This button is
    ''' disabled while a Custom write is still pending.
    ''' </summary>
    Private Sub ViewB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewB.Click
        Dim shell As Object = CreateObject("wscript.shell")
        shell.run("C:\Windows\System32\bubbles.scr")

        shell = Nothing
    End Sub

    ''' <summary>
    ''' The custom controls can be edited only under Custom. Other presets ignore whatever the
    ''' controls still hold, and only the Custom branch of SetB_Click reads them.
    ''' </summary>
    Private Sub Preset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset.SelectedIndexChanged
        If Preset.Text = "Custom" Then
            BStyle.Enabled = True
            BCC.Enabled = True
            Bradius.Enabled = True
            Bcg.Enabled = True
            Shadw.Enabled = True
            BoS.Enabled = True
        Else
            BStyle.Enabled = False
            BCC.Enabled = False
            Bradius.Enabled = False
            Bcg.Enabled = False
            Shadw.Enabled = False
            BoS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' BoS, Bradius and BCC are editable combo boxes. A picked name is replaced in place by its
    ''' DWORD text, for example "Big" becomes "1120000000". The new text matches no name, so later
    ''' events leave it as it is, and a number the user typed passes through unchanged.
    ''' </summary>
    Private Sub Bradius_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bradius.MouseHover
        If Bradius.Text = "Tiny" Then
            Bradius.Text = "1100000000"
        End If
        If Bradius.Text = "Small" Then
            Bradius.Text = "1110000000"
        End If
        If Bradius.Text = "Normal" Then
            ' "Normal" maps to 1111121110. This is the only size with a non-round value, and it
            ' must match the same mapping in the other Bradius handlers and in SetB_MouseHover.
            Bradius.Text = "1111121110"
        End If
        If Bradius.Text = "Big" Then
            Bradius.Text = "1120000000"
        End If
        If Bradius.Text = "Huge" Then
            Bradius.Text = "1130000000"
        End If
    End Sub

    Private Sub Bradius_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bradius.MouseLeave
        If Bradius.Text = "Tiny" Then
            Bradius.Text = "1100000000"
        End If
        If Bradius.Text = "Small" Then
            Bradius.Text = "1110000000"
        End If
        If Bradius.Text = "Normal" Then
            Bradius.Text = "1111121110"
        End If
        If Bradius.Text = "Big" Then
            Bradius.Text = "1120000000"
        End If
        If Bradius.Text = "Huge" Then
            Bradius.Text = "1130000000"
        End If
    End Sub

    Private Sub Bradius_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bradius.SelectedIndexChanged
        If Bradius.Text = "Tiny" Then
            Bradius.Text = "1100000000"
        End If
        If Bradius.Text = "Small" Then
            Bradius.Text = "1110000000"
        End If
        If Bradius.Text = "Normal" Then
            Bradius.Text = "1111121110"
        End If
        If Bradius.Text = "Big" Then
            Bradius.Text = "1120000000"
        End If
        If Bradius.Text = "Huge" Then
            Bradius.Text = "1130000000"
        End If
    End Sub

    Private Sub BCC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCC.MouseHover
        If BCC.Text = "Fast" Then
            BCC.Text = "200"
        End If
        If BCC.Text = "Medium" Then
            BCC.Text = "105"
        End If
        If BCC.Text = "Slow" Then
            BCC.Text = "15"
        End If
    End Sub

    Private Sub BCC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCC.MouseLeave
        If BCC.Text = "Fast" Then
            BCC.Text = "200"
        End If
        If BCC.Text = "Medium" Then
            BCC.Text = "105"
        End If
        If BCC.Text = "Slow" Then
            BCC.Text = "15"
        End If
    End Sub

    ''' <summary>
    ''' The same name-to-number mapping appears in the hover, leave and selection handlers and in
    ''' SetB_MouseHover. A changed value must be changed in all four places, or the text written
    ''' depends on which event ran last.
    ''' </summary>
    Private Sub BCC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCC.SelectedIndexChanged
        If BCC.Text = "Fast" Then
            BCC.Text = "200"
        End If
        If BCC.Text = "Medium" Then
            BCC.Text = "105"
        End If
        If BCC.Text = "Slow" Then
            BCC.Text = "15"
        End If
    End Sub

    ''' <summary>
    ''' BoS maps to SphereDensity: Small 1100000000, Medium 1600000000, Huge 2100000000.
    ''' </summary>
    Private Sub BoS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoS.MouseHover
        If BoS.Text = "Small" Then
            BoS.Text = "1100000000"
        End If
        If BoS.Text = "Medium" Then
            BoS.Text = "1600000000"
        End If
        If BoS.Text = "Huge" Then
            BoS.Text = "2100000000"
        End If
    End Sub

    Private Sub BoS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoS.MouseLeave
        If BoS.Text = "Small" Then
            BoS.Text = "1100000000"
        End If
        If BoS.Text = "Medium" Then
            BoS.Text = "1600000000"
        End If
        If BoS.Text = "Huge" Then
            BoS.Text = "2100000000"
        End If
    End Sub

    Private Sub BoS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoS.SelectedIndexChanged
        If BoS.Text = "Small" Then
            BoS.Text = "1100000000"
        End If
        If BoS.Text = "Medium" Then
            BoS.Text = "1600000000"
        End If
        If BoS.Text = "Huge" Then
            BoS.Text = "2100000000"
        End If
    End Sub

    ''' <summary>
    ''' MaterialGlass: Metallic gives 0 and Glassy gives 1. This matches the 0 that the Metallic
    ''' presets write.
    ''' </summary>
    Private Sub BStyle_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BStyle.MouseHover
        If BStyle.Text = "Metallic" Then
            TextBox1.Text = "0"
        End If
        If BStyle.Text = "Glassy" Then
            TextBox1.Text = "1"
        End If
    End Sub

    Private Sub BStyle_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BStyle.MouseLeave
        If BStyle.Text = "Metallic" Then
            TextBox1.Text = "0"
        End If
        If BStyle.Text = "Glassy" Then
            TextBox1.Text = "1"
        End If
    End Sub

    Private Sub BStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BStyle.SelectedIndexChanged
        If BStyle.Text = "Metallic" Then
            TextBox1.Text = "0"
        End If
        If BStyle.Text = "Glassy" Then
            TextBox1.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' ShowShadows: Yes gives 1, No gives 0.
    ''' </summary>
    Private Sub Shadw_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Shadw.MouseHover
        If Shadw.Text = "Yes" Then
            TextBox2.Text = "1"
        End If
        If Shadw.Text = "No" Then
            TextBox2.Text = "0"
        End If
    End Sub

    Private Sub Shadw_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Shadw.MouseLeave
        If Shadw.Text = "Yes" Then
            TextBox2.Text = "1"
        End If
        If Shadw.Text = "No" Then
            TextBox2.Text = "0"
        End If
    End Sub

    Private Sub Shadw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shadw.SelectedIndexChanged
        If Shadw.Text = "Yes" Then
            TextBox2.Text = "1"
        End If
        If Shadw.Text = "No" Then
            TextBox2.Text = "0"
        End If
    End Sub

    Private Sub Main_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

    End Sub

    Private Sub Bcg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bcg.TextChanged
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "0"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "1"
        End If
    End Sub

    Private Sub Shadw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shadw.TextChanged
        If Shadw.Text = "Yes" Then
            TextBox2.Text = "1"
        End If
        If Shadw.Text = "No" Then
            TextBox2.Text = "0"
        End If
    End Sub

    Private Sub BStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BStyle.TextChanged
        If BStyle.Text = "Metallic" Then
            TextBox1.Text = "0"
        End If
        If BStyle.Text = "Glassy" Then
            TextBox1.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' NumberStyles.None accepts decimal digits only: no sign, spaces, separators or hex. The
    ''' result must also fit in a DWORD (0 to 4294967295). For example "1120000000" passes, while "
    ''' 15", "-1" and "4294967296" fail. Because of this, the text pasted after /d below is always
    ''' one bare number.
    ''' </summary>
    Private Function IsDwordText(ByVal value As String) As Boolean
        Dim number As UInteger
        Return UInteger.TryParse(value, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, number)
    End Function

    ''' <summary>
    ''' Fires once per Custom Set, because both exits stop the timer. It validates all six texts,
    ''' then writes them as the six values the presets delete. A validation failure writes nothing,
    ''' so the values deleted by SetB_Click stay absent and the screensaver falls back to its
    ''' defaults.
    ''' </summary>
    Private Sub CustomB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomB.Tick
        If Not IsDwordText(TextBox1.Text) OrElse Not IsDwordText(Bradius.Text) OrElse Not IsDwordText(TextBox3.Text) OrElse Not IsDwordText(TextBox2.Text) OrElse Not IsDwordText(BoS.Text) OrElse Not IsDwordText(BCC.Text) Then
            CustomB.Stop()
            ViewB.Enabled = True
            MsgBox("Please enter numbers only")
            Exit Sub
        End If
        Dim shell As Object = CreateObject("wscript.shell")
        ' TextBox1, TextBox3 and TextBox2 are hidden holders for the 0/1 values behind BStyle, Bcg
        ' and Shadw. BoS, Bradius and BCC carry their numbers in their own Text once a name has
        ' been replaced.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v MaterialGlass /t REG_DWORD_LITTLE_ENDIAN /d " & TextBox1.Text & " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v Radius /t REG_DWORD_LITTLE_ENDIAN /d " & Bradius.Text & " /f", AppWinStyle.Hide, True)
        ' ShowBubbles gets TextBox3, which the Bcg handlers set to 0 for "Yes" and 1 for "No".
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowBubbles /t REG_DWORD_LITTLE_ENDIAN /d " & TextBox3.Text & " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v ShowShadows /t REG_DWORD_LITTLE_ENDIAN /d " & TextBox2.Text & " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v SphereDensity /t REG_DWORD_LITTLE_ENDIAN /d " & BoS.Text & " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles /v TurbulenceNumOctaves /t REG_DWORD_LITTLE_ENDIAN /d " & BCC.Text & " /f", AppWinStyle.Hide, True)
        ' The reg.exe calls run under cmd.exe /c and are waited for, so none is left open. This
        ' batch ends only cmd.exe processes that this program started, never the user's own.
        shell.run(TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
        ViewB.Enabled = True
        CustomB.Stop()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        SendReport.Show()
    End Sub

    ''' <summary>
    ''' Main is only hidden, so its FormClosing does not run while Main2 is shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Main2.Show()
        Me.Hide()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Main3.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Runs every conversion at once, so all holders and combo texts are numeric if the pointer
    ''' rests on Set before it is clicked.
    ''' </summary>
    Private Sub SetB_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetB.MouseHover
        If Bcg.Text = "Yes" Then
            TextBox3.Text = "0"
        End If
        If Bcg.Text = "No" Then
            TextBox3.Text = "1"
        End If
        If BStyle.Text = "Metallic" Then
            TextBox1.Text = "0"
        End If
        If BStyle.Text = "Glassy" Then
            TextBox1.Text = "1"
        End If
        If Shadw.Text = "Yes" Then
            TextBox2.Text = "1"
        End If
        If Shadw.Text = "No" Then
            TextBox2.Text = "0"
        End If
        If BoS.Text = "Small" Then
            BoS.Text = "1100000000"
        End If
        If BoS.Text = "Medium" Then
            BoS.Text = "1600000000"
        End If
        If BoS.Text = "Huge" Then
            BoS.Text = "2100000000"
        End If
        If BCC.Text = "Fast" Then
            BCC.Text = "200"
        End If
        If BCC.Text = "Medium" Then
            BCC.Text = "105"
        End If
        If BCC.Text = "Slow" Then
            BCC.Text = "15"
        End If
        If Bradius.Text = "Tiny" Then
            Bradius.Text = "1100000000"
        End If
        If Bradius.Text = "Small" Then
            Bradius.Text = "1110000000"
        End If
        If Bradius.Text = "Normal" Then
            Bradius.Text = "1111121110"
        End If
        If Bradius.Text = "Big" Then
            Bradius.Text = "1120000000"
        End If
        If Bradius.Text = "Huge" Then
            Bradius.Text = "1130000000"
        End If
    End Sub

   
End Class

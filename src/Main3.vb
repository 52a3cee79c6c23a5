''' <summary>
''' Edits the Ribbons screensaver's settings under HKCU by running reg.exe through hidden cmd.exe
''' windows from a late-bound WScript.Shell object. Load writes a batch file into Main.TempDir that
''' ends cmd.exe processes whose parent is this process, and most handlers run it after their
''' reg.exe calls. SetB_Click clears Blur, RibbonWidth and NumRibbons and then writes a preset. For
''' Custom it starts the CustomR timer, whose tick writes the values taken from LineStyle (through
''' TextBox1), LWidth and BLines. Several handlers replace the words Small, Medium and Big in LWidth
''' and BLines with numbers so that DigitsOnly gets digits to keep. Closing the form deletes the
''' batch file, kills SevenScrensaverEditor.exe by image name and ends the whole program.
''' </summary>
Public Class Main3
    ''' <summary>
    ''' Late-bound WScript.Shell object shared by Load, FormClosing and ViewB_Click; SetB_Click and
    ''' CustomR_Tick declare a local of the same name that hides it, so they never touch this field.
    ''' </summary>
    Dim shell

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Main.Show()
        Me.Hide()

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SendReport.Show()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Main2.Show()
        Me.Hide()

    End Sub

    Private Sub Main3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim file = My.Computer.FileSystem
        ' The batch file is rebuilt on every Load, so it is deleted here to leave nothing behind
        ' in Main.TempDir.
        If file.FileExists(Main.TempDir.Text & "\KillEveryCMDProcess.bat") Then
            file.DeleteFile(Main.TempDir.Text & "\KillEveryCMDProcess.bat")
        End If

        shell = CreateObject("wscript.shell")
        ' taskkill with /f and /IM matches by image name, so every running
        ' SevenScrensaverEditor.exe is ended, not just this one.
        shell.run("cmd.exe /s /c taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell.run("cmd.exe /s /c taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell.run("cmd.exe /s /c taskkill /f /IM SevenScrensaverEditor.exe", AppWinStyle.Hide)
        shell = Nothing

        End
    End Sub


    Private Sub Main3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim file = My.Computer.FileSystem
        ' Preset starts at Default, so the three custom controls are disabled to match what
        ' Preset_SelectedIndexChanged would set for a non-Custom choice.
        Preset.Text = "Default"
        LineStyle.Enabled = False
        LWidth.Enabled = False
        BLines.Enabled = False
        ' The StreamWriter below opens in append mode, so an older copy is deleted first;
        ' otherwise the new lines would be added after the old ones.
        If file.FileExists(Main.TempDir.Text & "\KillEveryCMDProcess.bat") Then
            file.DeleteFile(Main.TempDir.Text & "\KillEveryCMDProcess.bat")
        End If

        Dim writer As New System.IO.StreamWriter(Main.TempDir.Text & "\KillEveryCMDProcess.bat", True)
        writer.WriteLine("@echo off")
        ' The current process Id is written into the wmic filter, so the batch file only
        ' terminates cmd.exe processes whose direct parent is this program. For example, with Id
        ' 4120 the line reads ParentProcessId=4120.
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        writer.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        ' Closing the writer flushes the lines to disk before the batch file is run further down.
        writer.Close()


        shell = CreateObject("wscript.shell")
        ' reg.exe ADD with only a key path creates that key if it is missing. The third argument
        ' True makes Run wait for each command to finish before the next one starts.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons\Screen 1""", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons\Screen 2""", AppWinStyle.Hide, True)
        ' Each reg.exe call runs under cmd /c and is waited for, so no cmd window is left open. This
        ' batch file is launched afterwards to end cmd.exe processes that this program started.
        shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
        Button3.Enabled = False

        shell = CreateObject("wscript.shell")
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons\Screen 1""", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons\Screen 2""", AppWinStyle.Hide, True)
        shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
    End Sub

    Private Sub ViewB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewB.Click
        shell = CreateObject("wscript.shell")
        ' Run is called without the wait flag, so the preview starts and this handler returns at
        ' once.
        shell.run("C:\Windows\System32\Ribbons.scr")
        shell = Nothing
    End Sub

    Private Sub SetB_MouseHover(sender As Object, e As System.EventArgs) Handles SetB.MouseHover
        ' Turns the size words into numbers when the pointer rests on SetB, before it is clicked.
        ' DigitsOnly in CustomR_Tick would turn a word such as Medium into an empty string, so
        ' this step supplies digits. For example, LWidth Medium becomes 1024200000 and BLines Big
        ' becomes 80.
        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If

        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If
    End Sub

    Private Sub SetB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetB.Click

        Dim shell
        ' Each preset first deletes the three values (/f skips the prompt), so a value the preset
        ' does not add again is left absent. Default only deletes, leaving all three unset.
        If Preset.Text = "Default" Then
            shell = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /f", AppWinStyle.Hide, True)
            shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing

        End If


        If Preset.Text = "Sunshine" Then
            shell = CreateObject("wscript.shell")
            ' Sunshine adds back only NumRibbons 73 and RibbonWidth 1009200000, so Blur stays
            ' deleted.
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /t REG_DWORD_LITTLE_ENDIAN  /d 73 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /t REG_DWORD_LITTLE_ENDIAN  /d 1009200000 /f", AppWinStyle.Hide, True)
            shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing

        End If

        If Preset.Text = "Meteor" Then
            shell = CreateObject("wscript.shell")
            ' Meteor adds back all three values: Blur 1, NumRibbons 4 and RibbonWidth 1070000000.
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /t REG_DWORD_LITTLE_ENDIAN  /d 1 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /t REG_DWORD_LITTLE_ENDIAN  /d 4 /f", AppWinStyle.Hide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /t REG_DWORD_LITTLE_ENDIAN  /d 1070000000 /f", AppWinStyle.Hide, True)
            shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
            shell = Nothing

        End If

        If Preset.Text = "Custom" Then
            ' If any field is empty, the message is shown and Exit Sub leaves before any registry
            ' change, which also skips the batch run at the end of this method.
            If BLines.Text = "" Or LWidth.Text = "" Or LineStyle.Text = "" Then
                MsgBox("Please fill every field")
                Exit Sub
            Else
                shell = CreateObject("wscript.shell")
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /f", AppWinStyle.Hide, True)
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /f", AppWinStyle.Hide, True)
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /f", AppWinStyle.Hide, True)
                shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
                shell = Nothing
                ' The custom values are not written here. Starting CustomR hands that work to
                ' CustomR_Tick after the deletions above have finished.
                CustomR.Start()

            End If
        End If
        ' This runs after any branch that did not exit, including when Preset holds text that
        ' matches none of the four names.
        shell = CreateObject("wscript.shell")
        shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing
    End Sub

    Private Sub Preset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset.SelectedIndexChanged
        ' Only Custom lets the user edit line style, ribbon count and width; every other preset
        ' disables them.
        If Preset.Text = "Custom" Then
            LineStyle.Enabled = True
            BLines.Enabled = True
            LWidth.Enabled = True
        Else
            LineStyle.Enabled = False
            BLines.Enabled = False
            LWidth.Enabled = False
        End If


    End Sub

    Private Sub LineStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineStyle.SelectedIndexChanged
        ' TextBox1 holds the Blur value that CustomR_Tick writes. Yes gives 1, No gives 0, and any
        ' other text leaves TextBox1 as it was.
        If LineStyle.Text = "Yes" Then
            TextBox1.Text = "1"
        End If

        If LineStyle.Text = "No" Then
            TextBox1.Text = "0"
        End If
    End Sub


    Private Sub CustomR_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomR.Tick

        Dim shell
        shell = CreateObject("wscript.shell")
        ' Each value passes through DigitsOnly, so only digits reach the reg.exe command line. A
        ' field still holding a size word gives an empty /d argument.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v Blur /t REG_DWORD_LITTLE_ENDIAN  /d " + DigitsOnly(TextBox1.Text) + " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v RibbonWidth /t REG_DWORD_LITTLE_ENDIAN  /d " + DigitsOnly(LWidth.Text) + " /f", AppWinStyle.Hide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Ribbons /v NumRibbons /t REG_DWORD_LITTLE_ENDIAN  /d " + DigitsOnly(BLines.Text) + " /f", AppWinStyle.Hide, True)
        shell.run(Main.TempDir.Text & "\KillEveryCMDProcess.bat", AppWinStyle.Hide)
        shell = Nothing

        ' Stopping the timer on its first tick makes each Custom click of SetB write the values
        ' exactly once.
        CustomR.Stop()

    End Sub

    'Keeps only the digits of a value that goes into a command line
    Private Function DigitsOnly(ByVal value As String) As String
        Dim result As String = ""
        If value Is Nothing Then
            Return result
        End If
        ' Keeps the characters 0 to 9 in order and drops everything else. For example, "1,024
        ' 200000" gives "1024200000" and "-5" gives "5"; Nothing or a value with no digits gives
        ' an empty string.
        For Each ch As Char In value
            If ch >= "0"c AndAlso ch <= "9"c Then
                result &= ch
            End If
        Next
        Return result
    End Function


    Private Sub BLines_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BLines.MouseClick
        ' Same conversion as in SetB_MouseHover, run when BLines is clicked. Both fields are
        ' converted, so the one not clicked is fixed up too.
        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If

        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If
    End Sub

    Private Sub BLines_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLines.MouseHover
        ' Same conversion of both fields, triggered by hovering over BLines.
        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If

        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If
    End Sub

    Private Sub BLines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLines.SelectedIndexChanged

    End Sub

    Private Sub BLines_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLines.TextChanged
        ' Setting Text inside this handler raises TextChanged again. On that second pass the text
        ' is already numeric, so nothing matches and the handler stops changing it. Typing or
        ' picking Big gives 80 right away.
        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If

        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If
    End Sub

    Private Sub LWidth_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LWidth.MouseClick
        ' Same conversion of both fields as the BLines handlers, triggered by clicking LWidth.
        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If

        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If
    End Sub

    Private Sub LWidth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LWidth.MouseHover
        ' Same conversion of both fields, triggered by hovering over LWidth.
        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If

        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If
    End Sub

    Private Sub LWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LWidth.SelectedIndexChanged

    End Sub

    Private Sub LWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LWidth.TextChanged
        ' Converting inside TextChanged means a size word picked in LWidth becomes its number at
        ' once, for example Small becomes 1000009000. BLines is converted in the same pass.
        If LWidth.Text = "Small" Then
            LWidth.Text = "1000009000"
        End If

        If LWidth.Text = "Medium" Then
            LWidth.Text = "1024200000"
        End If

        If LWidth.Text = "Big" Then
            LWidth.Text = "1060000000"
        End If

        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If

        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If

        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If
    End Sub

    Private Sub QGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QGB.Click
        _3Quickstart.Show()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hide is used instead of Close because closing this form runs Main3_FormClosing, which
        ' kills processes and ends the program.
        Main.Show()
        Me.Hide()

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Switches to Main2 and hides this form, again without closing it, so FormClosing and its
        ' End are not run.
        Main2.Show()
        Me.Hide()

    End Sub

    Private Sub Label12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        SendReport.Show()

    End Sub
End Class

Imports System.Text.RegularExpressions
Public Class Main2
    ''' <summary>
    ''' Late-bound WScript.Shell object. Each handler creates it, runs its commands and sets it back
    ''' to Nothing, so no handler relies on an instance left by another.
    ''' </summary>
    Dim shell
    Private Sub Main2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim filesys = My.Computer.FileSystem
        ' This path is built from Main.TempDir.Text in the same way as at load, so that field must
        ' still hold the folder used then.
        If filesys.FileExists(Main.TempDir.Text + "\KillEveryCMDProcess.bat") Then
            filesys.DeleteFile(Main.TempDir.Text + "\KillEveryCMDProcess.bat")
        End If
        shell = CreateObject("wscript.shell")
        ' Force-kills SevenScrensaverEditor.exe by image name without waiting. End then terminates
        ' this process at once, without raising further form events.
        shell.run("cmd.exe /s /c taskkill /f /IM SevenScrensaverEditor.exe", vbHide)
        shell = Nothing
        End
    End Sub

    Private Sub Main2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim filesys = My.Computer.FileSystem
        ' Preset starts on "Default", and the three custom inputs are disabled directly, so they
        ' stay off whatever the combo's change event does.
        Preset.Text = "Default"
        LineStyle.Enabled = False
        LWidth.Enabled = False
        BLines.Enabled = False
        ' The writer below opens the file in append mode, so any old copy is deleted first;
        ' without this, each load would add six more lines to the batch file.
        If filesys.FileExists(Main.TempDir.Text + "\KillEveryCMDProcess.bat") Then
            filesys.DeleteFile(Main.TempDir.Text + "\KillEveryCMDProcess.bat")
        End If
        ' The process Id is read when the form loads, so a file left by an earlier run would name
        ' a different parent process; deleting and rewriting the file keeps the Id current.
        Dim objwriter As New System.IO.StreamWriter(Main.TempDir.Text + "\KillEveryCMDProcess.bat", True)
        objwriter.WriteLine("@echo off")
        ' These lines end the cmd.exe processes that this program started, and no other; the
        ' reg commands run under /c, so they leave none open.
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.WriteLine("wmic process where ""name='cmd.exe' and ParentProcessId=" & Diagnostics.Process.GetCurrentProcess().Id & """ call terminate")
        objwriter.Close()
        ' Button2 starts disabled, and its Click handler has no body.
        Button2.Enabled = False
        shell = CreateObject("wscript.shell")
        ' With the wait flag, Run returns once the command has ended, so these commands end before
        ' the batch file below starts.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify\Screen 1""", vbHide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD ""HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify\Screen 2""", vbHide, True)
        ' Run hidden once the reg commands have ended.
        shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
        shell = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hide rather than Close keeps this form's FormClosing handler, which ends the whole
        ' program, from running when the user moves to Main.
        Main.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same as Button1, but for Main3.
        Main3.Show()
        Me.Hide()
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        ' Opens SendReport on top without hiding this form.
        SendReport.Show()
    End Sub

    Private Sub SetB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetB.Click
        ' Each preset first deletes Blur, LineWidth and NumLines, so only the values it writes
        ' afterwards remain. The /f switch skips reg's confirmation prompt, and a value that is
        ' already missing only makes that one reg call fail.
        If Preset.Text = "Default" Then
            shell = CreateObject("wscript.shell")
            ' "Default" writes nothing after these deletes, so all three values stay absent.
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /f", vbHide, True)
            shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
            shell = Nothing
        End If
        ' "Lonely Waves" writes Blur 1 and NumLines 5 after the deletes; LineWidth stays absent.
        If Preset.Text = "Lonely Waves" Then
            shell = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /f", vbHide, True)
            ' REG_DWORD_LITTLE_ENDIAN stores the same 32-bit layout as REG_DWORD.
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /t REG_DWORD_LITTLE_ENDIAN  /d 1 /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /t REG_DWORD_LITTLE_ENDIAN  /d 5 /f", vbHide, True)
            shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
            shell = Nothing
        End If
        ' "Stuffy" is like "Lonely Waves" but with NumLines 15, and it also writes LineWidth
        ' 1050000000, which lies between the Small and Medium numbers the size boxes offer.
        If Preset.Text = "Stuffy" Then
            shell = CreateObject("wscript.shell")
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /t REG_DWORD_LITTLE_ENDIAN  /d 1 /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /t REG_DWORD_LITTLE_ENDIAN  /d 15 /f", vbHide, True)
            shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /t REG_DWORD_LITTLE_ENDIAN  /d 1050000000 /f", vbHide, True)
            shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
            shell = Nothing
        End If
        If Preset.Text = "Custom" Then
            ' The digit check waits for the tick. LineStyle stands in for TextBox1, which gets its
            ' number from LineStyle's change handler. The Return also skips the batch run at the
            ' end of this method.
            If BLines.Text = "" Or LWidth.Text = "" Or LineStyle.Text = "" Then
                MsgBox("Please fill every field")
                Return
            Else
                shell = CreateObject("wscript.shell")
                ' These are the same deletes the presets use, so any value the tick then fails to
                ' write stays absent.
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /f", vbHide, True)
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /f", vbHide, True)
                shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe DELETE HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /f", vbHide, True)
                shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
                shell = Nothing
                ' The custom values are written on the timer's first tick rather than here, one
                ' interval (100 ms by default, as the designer sets none) after the deletes above
                ' have ended.
                CustomM.Start()
            End If
        End If
        ' Every path that reaches here has already launched the batch once inside its branch,
        ' unless Preset's text matched none of the four names. This launches it once more, without
        ' waiting.
        shell = CreateObject("wscript.shell")
        shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
        shell = Nothing
    End Sub

    Private Sub CustomM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomM.Tick
        ' Only digits pass, so a word left in any of the three boxes stops the timer and writes
        ' nothing.
        If Not Regex.IsMatch(LWidth.Text, "^[0-9]+$") Or Not Regex.IsMatch(BLines.Text, "^[0-9]+$") Or Not Regex.IsMatch(TextBox1.Text, "^[0-9]+$") Then
            CustomM.Stop()
            MsgBox("Please enter numbers only")
            Return
        End If
        ' Example: LineStyle "Yes" sets TextBox1 to 1, BLines "Medium" becomes 40 and LWidth
        ' "Small" becomes 1000009000, so the three commands write Blur 1, LineWidth 1000009000 and
        ' NumLines 40.
        shell = CreateObject("wscript.shell")
        ' The box text goes straight into the command line, so the digit-only check above is what
        ' keeps each /d argument a single number.
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v Blur /t REG_DWORD_LITTLE_ENDIAN  /d " & TextBox1.Text & " /f", vbHide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v LineWidth /t REG_DWORD_LITTLE_ENDIAN  /d " & LWidth.Text & " /f", vbHide, True)
        shell.run("C:\Windows\System32\cmd.exe /c %windir%\System32\reg.exe ADD HKCU\Software\Microsoft\Windows\CurrentVersion\Screensavers\Mystify /v NumLines /t REG_DWORD_LITTLE_ENDIAN  /d " & BLines.Text & " /f", vbHide, True)
        shell.run(Main.TempDir.Text + "\KillEveryCMDProcess.bat", vbHide)
        shell = Nothing
        ' Stopping here makes the write happen once per Set click; left running, the timer would
        ' repeat all three writes every interval.
        CustomM.Stop()
    End Sub

    Private Sub ViewB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewB.Click
        shell = CreateObject("wscript.shell")
        ' Runs the screensaver file with no arguments and without the wait flag, so this handler
        ' returns at once while the screensaver shows.
        shell.run("C:\Windows\System32\Mystify.scr")
        shell = Nothing
    End Sub

    Private Sub Preset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset.SelectedIndexChanged
        ' Only "Custom" enables the three inputs; TextBox1 is never toggled here.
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
        ' "Yes" maps to 1 and "No" to 0 in TextBox1, the Blur value the tick writes. Any other
        ' text leaves TextBox1 as it was, possibly empty, and the tick then rejects it.
        If LineStyle.Text = "Yes" Then
            TextBox1.Text = "1"
        End If
        If LineStyle.Text = "No" Then
            TextBox1.Text = "0"
        End If
    End Sub

    Private Sub QGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QGB.Click
        _2Quickstart.Show()
    End Sub
    Private Sub BLines_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BLines.MouseClick
        ' Word sizes become the numbers the tick writes: for BLines, Small is 10, Medium 40 and
        ' Big 80; for LWidth, Small is 1000009000, Medium 1024200000 and Big 1060000000. The same
        ' mapping of both boxes repeats in the hover, text-change and SetB hover handlers below,
        ' so either box is converted whichever of them fires first.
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
        ' Same mapping as the click handler, so a hover converts a word before the user presses
        ' Set.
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

    Private Sub BLines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLines.SelectedIndexChanged

    End Sub

    Private Sub BLines_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLines.TextChanged
        ' Assigning Text here raises TextChanged again. On that pass the text is digits and
        ' matches no word, so the recursion ends.
        If BLines.Text = "Small" Then
            BLines.Text = "10"
        End If
        If BLines.Text = "Medium" Then
            BLines.Text = "40"
        End If
        If BLines.Text = "Big" Then
            BLines.Text = "80"
        End If
        ' Setting LWidth.Text raises LWidth_TextChanged, which maps both boxes again. The mapping
        ' leaves digits unchanged, so the nested calls change nothing further.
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
        ' Converts LWidth before BLines, the reverse of the BLines handlers. The two boxes are
        ' mapped independently, so the order does not change the result.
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
        ' Same mapping, run on a hover over LWidth.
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

    Private Sub LWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LWidth.SelectedIndexChanged

    End Sub

    Private Sub LWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LWidth.TextChanged
        ' Mirrors BLines_TextChanged: the reassignment re-raises this event once, and the second
        ' pass finds digits and stops.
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

    Private Sub SetB_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetB.MouseHover
        ' Hovering over Set converts any size word left in either box, so both boxes already hold
        ' digits when the click starts the timer whose tick reads them.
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
End Class

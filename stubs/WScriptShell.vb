' Stand-in for Windows' WScript.Shell object and what its Run starts there: cmd.exe, reg.exe,
' taskkill, the .bat files the program writes and the three system screensavers. Compiled into the
' program off Windows only (see the .vbproj); CreateObject("wscript.shell") finds it by its ProgId.
' reg.exe works on Microsoft.Win32.Registry.CurrentUser, which Mono keeps in ~/.mono/registry.
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

<ProgId("WScript.Shell")>
Public Class WScriptShell

    ''' <summary>
    ''' With the wait flag, runs the command to its end and returns its exit code; without it, starts
    ''' the command on a thread of its own and returns 0 at once, as Windows does. The window style
    ''' changes nothing here, as no console is shown.
    ''' </summary>
    Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
        If waitOnReturn Then Return Execute(command)
        Threading.ThreadPool.QueueUserWorkItem(Sub()
                                                   Try
                                                       Execute(command)
                                                   Catch ex As Exception
                                                       Console.Error.WriteLine(ex.Message)
                                                   End Try
                                               End Sub)
        Return 0
    End Function

    ' One command line as cmd.exe runs it: "A && B" runs B only when A succeeded; a word in quotes
    ' may hold spaces.
    Private Function Execute(ByVal line As String) As Integer
        Dim code As Integer = 0
        For Each part As String In line.Split(New String() {"&&"}, StringSplitOptions.None)
            Dim words As String() = Regex.Matches(part, "(""[^""]*""|[^ ""])+").Cast(Of Match)().Select(Function(word) word.Value).ToArray()
            If words.Length = 0 Then Continue For
            Dim program As String = words(0).Substring(words(0).LastIndexOf("\"c) + 1).ToLowerInvariant()
            If program = "cmd.exe" Or program = "cmd" Then
                Dim first As Integer = 1
                While first < words.Length AndAlso words(first).StartsWith("/")
                    first += 1
                End While
                code = Execute(String.Join(" ", words, first, words.Length - first))
            ElseIf program = "reg.exe" Or program = "reg" Then
                code = Reg(words)
            ElseIf program.EndsWith(".bat") Then
                For Each batchLine As String In File.ReadAllLines(words(0))
                    code = Execute(batchLine)
                Next
            ElseIf program.EndsWith(".scr") Then
                code = Screensaver(program.Substring(0, program.Length - 4))
            ElseIf program = "@echo" Or program = "taskkill" Or program = "taskkill.exe" Or program = "wmic" Then
                ' The commands here run to their end and leave no console, so taskkill and wmic
                ' find nothing to end.
                code = 0
            Else
                Console.Error.WriteLine("'" & words(0) & "' is not recognized as an internal or external command.")
                code = 1
            End If
            If code <> 0 Then Return code
        Next
        Return code
    End Function

    ' reg.exe ADD key [/v name /t REG_DWORD /d number] [/f], and reg.exe DELETE key /v name [/f].
    Private Function Reg(ByVal words As String()) As Integer
        Dim operation As String = If(words.Length > 1, words(1).ToUpperInvariant(), "")
        Dim key As String = If(words.Length > 2, words(2).Replace("""", ""), "")
        Dim name As String = Nothing, type As String = Nothing, data As String = Nothing
        For i As Integer = 3 To words.Length - 1
            Dim word As String = words(i).ToLowerInvariant()
            Dim hasValue As Boolean = i + 1 < words.Length AndAlso Not words(i + 1).StartsWith("/")
            If word = "/f" Then
                Continue For
            ElseIf (word = "/v" Or word = "/t" Or word = "/d") And hasValue Then
                i += 1
                If word = "/v" Then name = words(i)
                If word = "/t" Then type = words(i).ToUpperInvariant()
                If word = "/d" Then data = words(i)
            ElseIf word = "/v" Or word = "/t" Or word = "/d" Then
                Return Refuse("ERROR: " & words(i) & " needs a value.")
            Else
                Return Refuse("ERROR: Invalid syntax: unknown argument '" & words(i) & "'.")
            End If
        Next
        If Not key.ToUpperInvariant().StartsWith("HKCU\") Then Return Refuse("ERROR: Invalid key name '" & key & "'.")
        Dim path As String = key.Substring(5)
        Dim number As UInteger
        If operation = "ADD" And name Is Nothing Then
            Registry.CurrentUser.CreateSubKey(path).Close()
        ElseIf operation = "ADD" Then
            If type <> "REG_DWORD" And type <> "REG_DWORD_LITTLE_ENDIAN" Then Return Refuse("ERROR: Unsupported type '" & type & "'.")
            If Not UInteger.TryParse(data, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, number) Then
                Return Refuse("ERROR: Invalid DWORD data '" & data & "'.")
            End If
            Using target As RegistryKey = Registry.CurrentUser.CreateSubKey(path)
                target.SetValue(name, BitConverter.ToInt32(BitConverter.GetBytes(number), 0), RegistryValueKind.DWord)
            End Using
        ElseIf operation = "DELETE" And name IsNot Nothing Then
            Using target As RegistryKey = Registry.CurrentUser.OpenSubKey(path, True)
                If target Is Nothing OrElse target.GetValue(name) Is Nothing Then
                    Return Refuse("ERROR: The system was unable to find the specified registry key or value.")
                End If
                target.DeleteValue(name)
            End Using
        Else
            Return Refuse("ERROR: Invalid syntax.")
        End If
        Return 0
    End Function

    Private Function Refuse(ByVal reason As String) As Integer
        Console.Error.WriteLine(reason)
        Return 1
    End Function

    ' The screensaver is not drawn: its stand-in prints its name and the values it would draw with.
    Private Function Screensaver(ByVal name As String) As Integer
        Dim title As String = Char.ToUpperInvariant(name(0)) & name.Substring(1)
        Dim line As String = title & ":"
        Using values As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Screensavers\" & title)
            If values IsNot Nothing Then
                Dim names As String() = values.GetValueNames()
                Array.Sort(names, StringComparer.OrdinalIgnoreCase)
                For Each valueName As String In names
                    line &= " " & valueName & "=" & CUInt(values.GetValue(valueName) And &HFFFFFFFFL).ToString()
                Next
            End If
        End Using
        Console.WriteLine(line)
        Return 0
    End Function
End Class

Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Runs the program's forms on one UI thread, as the program runs them: My.Forms keeps its default
''' instances per thread, so every step of a test goes through Run on that thread.
''' </summary>
Friend NotInheritable Class Ui
    Private Shared ReadOnly context As SynchronizationContext = StartThread()

    ' My.Application's own start, as My.MyApplication's Sub Main does it.
    Private Class Program
        Inherits SevenScreensaverEditor.My.MyApplication
        Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function StartThread() As SynchronizationContext
        Dim made As SynchronizationContext = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     made = New WindowsFormsSynchronizationContext()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
        Return made
    End Function

    ''' <summary>Starts the program once: its main form, made and shown as the start does.</summary>
    Shared Function Start() As Form
        Return Run(Function()
                       Dim main As Form = New Program().CreateMainForm()
                       main.Show()
                       Return main
                   End Function)
    End Function

    Shared ReadOnly Property Forms As SevenScreensaverEditor.My.MyProject.MyForms
        Get
            Return SevenScreensaverEditor.My.MyProject.Forms
        End Get
    End Property

    Shared ReadOnly Property Settings As SevenScreensaverEditor.My.MySettings
        Get
            Return SevenScreensaverEditor.My.MySettings.Default
        End Get
    End Property

    Shared Function Run(Of T)(ByVal action As Func(Of T)) As T
        Dim result As T
        Dim failure As Exception = Nothing
        context.Send(Sub()
                         Try
                             result = action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub, Nothing)
        If failure IsNot Nothing Then Throw New Exception("On the UI thread: " & failure.Message, failure)
        Return result
    End Function

    Shared Sub Run(ByVal action As Action)
        Run(Function()
                action()
                Return True
            End Function)
    End Sub

    ''' <summary>Starts the action and returns at once, for a step that opens a modal message box.</summary>
    Shared Sub Post(ByVal action As Action)
        context.Post(Sub() action(), Nothing)
    End Sub

    ''' <summary>Lets the UI thread run its timers and queued steps for the given time.</summary>
    Shared Sub Wait(ByVal milliseconds As Integer)
        Thread.Sleep(milliseconds)
        Run(Sub()
            End Sub)
    End Sub

    ''' <summary>
    ''' Waits for the open message box, answers it as a user would and returns its text, or
    ''' Nothing when none opens within the given time.
    ''' </summary>
    Shared Function Answer(ByVal reply As DialogResult, Optional ByVal milliseconds As Integer = 5000) As String
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Dim text As String = Run(Function()
                                         For Each box As Form In Application.OpenForms
                                             If box.Modal Then
                                                 Dim words As String = BoxText(box)
                                                 box.DialogResult = reply
                                                 Return words
                                             End If
                                         Next
                                         Return Nothing
                                     End Function)
            If text IsNot Nothing Then Return text
            Thread.Sleep(100)
        Loop While Date.Now < until
        Return Nothing
    End Function

    ' Mono's message box draws its text itself: it is read from the form's string fields.
    Private Shared Function BoxText(ByVal box As Form) As String
        Dim words As String = ""
        For Each field In box.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If field.FieldType Is GetType(String) Then words &= CStr(field.GetValue(box)) & vbLf
        Next
        Return words
    End Function

    ''' <summary>Raises a mouse event a user causes, e.g. Raise(label, "Click") or Raise(button, "MouseHover").</summary>
    Shared Sub Raise(ByVal control As Control, ByVal name As String)
        control.GetType().GetMethod("On" & name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Shows the editor, picks the preset and clicks Set, as a user does.</summary>
    Shared Sub SetPreset(ByVal editor As Func(Of Form), ByVal preset As String)
        Run(Sub()
                Dim form As Form = editor()
                form.Show()
                form.Controls.Find("Preset", True)(0).Text = preset
                CType(form.Controls.Find("SetB", True)(0), Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>A value of a screensaver in the stand-in registry, or Nothing when it is absent.</summary>
    Shared Function Value(ByVal screensaver As String, ByVal name As String) As String
        Return CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Screensavers\" & screensaver, name, Nothing))
    End Function

    ''' <summary>The messages in the Maildir of the stand-in mail server.</summary>
    Shared Function Mails() As String()
        Return Directory.GetFiles("/tmp/sevenscreensaver-stubs/Maildir/new")
    End Function
End Class

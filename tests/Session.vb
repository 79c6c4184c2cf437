' Helpers shared by the tests: a fresh settings key, Form1's default instance started as the program
' starts it, and the files that a launch leaves in %temp%.
Module Session

    Public ReadOnly Temp As String = Environment.GetEnvironmentVariable("temp")

    ' Empties HKCU\Software\Obrotro\DaltaTo and resets Module1's command-line state.
    Public Sub ResetSettings()
        Registry.CurrentUser.DeleteSubKeyTree(HKCU, False)
        Registry.CurrentUser.CreateSubKey(HKCU).Close()
        QuickLaunch = False : TargetSrv = "" : TargetPubApp = "" : CustomICA = "" : ForceDebug = False
    End Sub

    Public Function Settings() As RegistryKey
        Return Registry.CurrentUser.OpenSubKey(HKCU, True)
    End Function

    ' Form1's default instance, loaded: Module1 works on the same instance.
    Public Function StartForm1() As DaltaTo.Form1
        DaltaTo.My.MyProject.Forms.Form1 = Nothing
        Dim form As DaltaTo.Form1 = DaltaTo.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ' Disposes Form1's default instance and the dialogs it opened, so that the next test starts anew.
    Public Sub CloseForm1()
        DaltaTo.My.MyProject.Forms.Form1 = Nothing
        DaltaTo.My.MyProject.Forms.CustomICAProp = Nothing
        DaltaTo.My.MyProject.Forms.CustomICAWizard = Nothing
        DaltaTo.My.MyProject.Forms.About = Nothing
    End Sub

    ' Text of %temp%\DaltaTo.ica after a connect with DeleteICAFile unchecked.
    Public Function IcaFile() As String
        Return File.ReadAllText(Path.Combine(Temp, "DaltaTo.ica"))
    End Function

    ' Connects with Form1's Connect button and returns the ICA file it wrote.
    Public Function Connect(ByVal form As DaltaTo.Form1) As String
        form.DeleteICAFile.Checked = False
        form.BtnConnect.PerformClick()
        Return IcaFile()
    End Function

    ' Writes the farm file from which the client control stand-in lists a server's applications.
    Public Sub Farm(ByVal server As String, ByVal ParamArray applications() As String)
        File.WriteAllLines(Path.Combine(Environment.GetEnvironmentVariable("ICA_FARMS"), server & ".txt"), applications)
    End Sub

    ' Raises a control's event as the user would, by its protected On<Event> method.
    Public Sub Raise(ByVal control As Control, ByVal eventName As String, Optional ByVal e As EventArgs = Nothing)
        control.GetType().GetMethod("On" & eventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
            Nothing, {If(e, EventArgs.Empty).GetType()}, Nothing).Invoke(control, {If(e, EventArgs.Empty)})
    End Sub

    ' Runs an action while every modal dialog it opens is answered: by answer when one is given,
    ' else by the dialog's accept button. Returns what each dialog showed: a message box's text,
    ' another dialog's caption.
    Public Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    ' A dialog waiting on a message box of its own is disabled until that is answered.
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Enabled).ToList()
                        If shown.Count > 20 Then dialog.Close() : Continue For
                        Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        shown.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
                        ' Answered after the tick, so that a message box the answer opens is answered in turn.
                        If answer Is Nothing OrElse message IsNot Nothing Then
                            dialog.BeginInvoke(New Action(AddressOf dialog.AcceptButton.PerformClick))
                        Else
                            dialog.BeginInvoke(New Action(Sub() answer(dialog)))
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

    ' Consecutive lines as the ICA file writers write them.
    Public Function Lines(ByVal ParamArray text() As String) As String
        Return String.Join(Environment.NewLine, text) & Environment.NewLine
    End Function

    ' Runs DaltaTo.exe with the arguments and returns what it and the launcher printed; when a line
    ' is awaited, the program is stopped once that line is out (it then waits on a message box).
    Public Function RunProgram(ByVal arguments As String, Optional ByVal awaited As String = Nothing) As String
        Dim start As New ProcessStartInfo("stdbuf", "-oL mono """ & GetType(DaltaTo.Form1).Assembly.Location & """ " & arguments)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        Dim output As New Text.StringBuilder
        Using program = Process.Start(start)
            Dim line As String = program.StandardOutput.ReadLine()
            While line IsNot Nothing
                output.AppendLine(line)
                If awaited IsNot Nothing AndAlso line.Contains(awaited) Then program.Kill() : Exit While
                line = program.StandardOutput.ReadLine()
            End While
            program.WaitForExit()
        End Using
        Return output.ToString()
    End Function

    ' True once the launcher stand-in has deleted the file, as RemoveICAFile=Yes asks.
    Public Function LauncherDeleted(ByVal file As String) As Boolean
        For i As Integer = 1 To 100
            If Not IO.File.Exists(file) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

End Module

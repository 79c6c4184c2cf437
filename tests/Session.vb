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

    Public Sub CloseForm1()
        DaltaTo.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ' Text of %temp%\DaltaTo.ica after a connect with DeleteICAFile unchecked.
    Public Function IcaFile() As String
        Return File.ReadAllText(Path.Combine(Temp, "DaltaTo.ica"))
    End Function

    ' Consecutive lines as the ICA file writers write them.
    Public Function Lines(ByVal ParamArray text() As String) As String
        Return String.Join(Environment.NewLine, text) & Environment.NewLine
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

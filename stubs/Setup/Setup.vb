' Stand-in for what the ICA client's installer leaves in the registry, which can't be had here:
' HKCU\Software\Obrotro, and HKCR\WinFrameICA\shell\open\command whose default value starts the
' launcher given as the argument with an ICA file: "<launcher>" "%1".
Module Setup

    Sub Main(ByVal args() As String)
        Registry.CurrentUser.CreateSubKey("Software\Obrotro").Close()
        Using command As RegistryKey = Registry.ClassesRoot.CreateSubKey("WinFrameICA\shell\open\command")
            command.SetValue("", """" & args(0) & """ ""%1""")
        End Using
    End Sub

End Module

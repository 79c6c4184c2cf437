' Start, connect to a server desktop, debug notes.
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts with an emptied settings key and cleared command-line state.
    ''' </summary>
    Public Sub New()
        ResetSettings()
    End Sub

    ''' <summary>
    ''' Drops Form1's default instance and its dialogs, so the next StartForm1 builds a new form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForm1()
    End Sub

    <Fact>
    Public Sub StartReadsServersPortAndConnectionsFromTheRegistry()
        ' Servers are stored as one semicolon-separated value, and the first one becomes the
        ' selected server.
        Settings().SetValue("server", "srvA;srvB")
        Settings().SetValue("XML", "8080")
        Settings().CreateSubKey("office").Close()
        Dim form = StartForm1()
        Assert.Equal({"srvA", "srvB"}, form.SrvList.Items.Cast(Of String)())
        Assert.Equal("srvA", form.SrvList.Text)
        Assert.Equal("8080", form.XMLPort.Text)
        Assert.Contains("office", form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub ConnectWritesTheIcaFileAndStartsTheLauncher()
        Dim form = StartForm1()
        ' No XML value is set here, so the file is expected to carry port 80.
        form.SrvList.Text = "srv01"
        Dim ica = Connect(form)
        Assert.Contains(Lines("[srv01]", "Address=srv01", "InitialProgram="), ica)
        Assert.Contains("HttpBrowserAddress=srv01:80", ica)
        ' The launcher is now expected to delete the file itself, which is polled for up to ten
        ' seconds (100 tries at 100 ms).
        form.DeleteICAFile.Checked = True
        form.BtnConnect.PerformClick()
        Assert.True(LauncherDeleted(Path.Combine(Temp, "DaltaTo.ica")))
        ' A temp folder with a space in its name reaches the launcher as one argument.
        Dim spaced = Directory.CreateDirectory(Path.Combine(Temp, "my temp")).FullName
        ' Temp still holds the original path, so the Finally can restore it even if the click
        ' throws.
        Environment.SetEnvironmentVariable("temp", spaced)
        Try
            form.BtnConnect.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("temp", Temp)
        End Try
        Assert.True(LauncherDeleted(Path.Combine(spaced, "DaltaTo.ica")))
    End Sub

    <Fact>
    Public Sub DebugSwitchPrintsTheNotes()
        Dim output = RunProgram("/debug /s:srv01")
        Assert.Contains("-- Target XenApp : srv01", output)
        Assert.Contains("-- calling ", output)
    End Sub

End Class

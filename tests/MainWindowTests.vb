' The main window's jobs, and the branches they rest on.
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly form As DaltaTo.Form1

    ''' <summary>
    ''' empty01 is given no applications, so its published application list comes back empty in the
    ''' NoApplicationListGoesBackToADesktop rows.
    ''' </summary>
    Public Sub New()
        ResetSettings()
        Farm("srv01", "Notepad", "Calculator")
        Farm("empty01")
        form = StartForm1()
        form.SrvList.Text = "srv01"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForm1()
    End Sub

    <Fact>
    Public Sub OptionsButtonShowsAndHidesTheTabs()
        ' Compact means the client area ends above the tab control; after Options is pressed, the
        ' client area reaches below it.
        Assert.True(form.ClientSize.Height <= form.TabControl1.Top, "compact at start: " & form.ClientSize.Height)
        form.BtnOptions.PerformClick()
        Assert.True(form.ClientSize.Height >= form.TabControl1.Bottom, "expanded: " & form.ClientSize.Height)
        Assert.Equal("<< Options", form.BtnOptions.Text)
        form.BtnOptions.PerformClick()
        Assert.True(form.ClientSize.Height <= form.TabControl1.Top, "compact again: " & form.ClientSize.Height)
    End Sub

    <Fact>
    Public Sub SessionOptionsGoIntoTheIcaFile()
        form.SecureICA.Text = "RC5 - 128 bit"
        form.EnableDesktopViewer.Checked = True
        form.EnableSR.Checked = False
        form.WinKey.Checked = True
        form.WinKeyChoice.SelectedIndex = 1
        form.CPM.Checked = False
        form.CDMDisableDrives.Checked = True
        form.CDMDriveList.Text = "X,Y"
        form.CAMLevel.Text = "High"
        form.PrintScreen.Checked = True
        form.BitmapCaching.Checked = True
        form.BitmapCacheSize.Value = 4096
        form.KBTimer.Value = 30
        form.SLRMouse.Checked = True
        form.BtnSSO.Checked = True
        ' Connect returns the text of the ICA file, and a newline is added to each expected line,
        ' so the whole line must match, including the trailing space after
        ' UseLocalUserAndPassword=On.
        Dim ica = Connect(form)
        For Each line In {"EncryptionLevelSession=EncRC5-128", "ConnectionBar=1", "TransparentKeyPassthrough=Remote",
                          "Compress=On", "ProxyType=Auto", "CPMAllowed=Off", "DisableDrives=""X,Y""",
                          "AudioBandwidthLimit=High", "AlwaysSendPrintScreen=On", "PersistentCacheEnabled=On",
                          "PersistentCacheSize=4096", "KeyboardTimer = 30", "ZLMouseMode= 1", "UseLocalUserAndPassword=On "}
            Assert.Contains(line & Environment.NewLine, ica)
        Next
        ' With these choices, the file must have neither a CGPAddress line nor a Username= line.
        Assert.DoesNotContain("CGPAddress", ica)
        Assert.DoesNotContain("Username=", ica)
    End Sub

    ''' <summary>
    ''' Each row gives its expected lines joined by |. The full screen row expects the fixed width
    ''' and window type shown, the percent row expects the 80 typed into ScreenP100, the seamless
    ''' row expects 1024x768, and an empty colour depth gives the same DesiredColor=8 as 24/32 bit.
    ''' </summary>
    <Theory>
    <InlineData("Full Screen", "4 bit", "DesiredHRes = 4294967295|DesiredWinType=7|DesiredColor=1")>
    <InlineData("Screen Percent", "16 bit", "TWIMode = False|ScreenPercent = 80|DesiredColor=4")>
    <InlineData("Seamless", "24/32 bit", "DesiredHRes = 1024|DesiredVRes = 768|DesiredColor=8")>
    <InlineData("1600x1200", "", "DesiredHRes = 1600|DesiredVRes = 1200|DesiredColor=8")>
    Public Sub DisplaySizeAndColourOfADesktop(ByVal size As String, ByVal colour As String, ByVal expected As String)
        form.DisplaySize.Text = size
        ' ScreenP100 is set in every row, but only the Screen Percent row expects ScreenPercent in
        ' the file.
        form.ScreenP100.Text = "80"
        form.DisplayColor.Text = colour
        Dim ica = Connect(form)
        For Each line In expected.Split("|"c)
            Assert.Contains(line & Environment.NewLine, ica)
        Next
    End Sub

    <Fact>
    Public Sub ChangedHotkeyIsWrittenAfterLeavingTheTab()
        ' The changed shift key is expected in the file only after TabPage4 raises Leave; only
        ' hotkey 1 is written, along with its default F1 key, and the defaults button then removes
        ' every hotkey line.
        form.ShiftHK1.Text = "CTRL"
        Raise(form.TabPage4, "Leave")
        Dim ica = Connect(form)
        Assert.Contains(Lines("Hotkey1Shift=CTRL", "Hotkey1Char=F1"), ica)
        Assert.DoesNotContain("Hotkey2", ica)
        Raise(form.BtnHKDefaults, "Click")
        Assert.DoesNotContain("Hotkey", Connect(form))
    End Sub

    <Fact>
    Public Sub DefaultHotkeysAreNotTakenForChangesOnLeavingTheTab()
        ' Leaving the tab with the default hotkeys writes no hotkey lines; Disable is expected to
        ' write (None) for hotkey 10 as well.
        Raise(form.TabPage4, "Leave")
        Assert.DoesNotContain("Hotkey", Connect(form))
        Raise(form.BtnHKDisable, "Click")
        Assert.Contains(Lines("Hotkey10Shift=(None)", "Hotkey10Char=(None)"), Connect(form))
    End Sub

    <Fact>
    Public Sub HotkeysFromTheRegistryAreAppliedAtStart()
        ' The registry holds indices: 0 for Hotkey3Shift shows ALT, and 5 for Hotkey10Char shows
        ' F12 in FuncHK0; FuncHK3 keeps F2 because no value is stored for it.
        Settings().SetValue("Hotkey3Shift", "0")
        Settings().SetValue("Hotkey10Char", "5")
        Dim started = StartForm1()
        Assert.Equal("ALT", started.ShiftHK3.Text)
        Assert.Equal("F12", started.FuncHK0.Text)
        Assert.Equal("F2", started.FuncHK3.Text)
    End Sub

    <Fact>
    Public Sub PublishedApplicationIsListedAndLaunched()
        ' The port is set before the option is ticked because ticking it fetches the list at once,
        ' from the address server:port, here srv01:8080.
        form.XMLPort.Text = "8080"
        form.RdPubApp.Checked = True
        Assert.True(form.PubAppList.Visible)
        Assert.Equal({"Calculator", "Notepad"}, form.PubAppList.Items.Cast(Of String)())
        Assert.Equal("srv01:8080", form.AxICAClient1.HttpBrowserAddress)
        form.PubAppList.Text = "Notepad"
        Assert.Contains(Lines("[Notepad]", "Address=Notepad", "InitialProgram=#Notepad"), Connect(form))
        ' With DisableLB ticked, the address becomes the server instead of the application name,
        ' while InitialProgram keeps #Notepad.
        form.DisableLB.Checked = True
        Assert.Contains(Lines("[Notepad]", "Address=srv01", "InitialProgram=#Notepad"), Connect(form))
    End Sub

    <Fact>
    Public Sub TcpBrowsingListsFromTheServerName()
        ' Browser2 switches to UDP browsing, whose address is the bare server name, with no port.
        form.Browser2.Checked = True
        form.RdPubApp.Checked = True
        Assert.Equal("UDP", form.AxICAClient1.BrowserProtocol)
        Assert.Equal("srv01", form.AxICAClient1.TCPBrowserAddress)
        Assert.Equal(2, form.PubAppList.Items.Count)
        form.PubAppList.Text = "Calculator"
        Assert.Contains(Lines("BrowserProtocol=UDP"), Connect(form))
    End Sub

    <Theory>
    <InlineData("empty01", "Error: could not get the list of published applications")>
    <InlineData("nosuch", "Error: could not get the list of published applications")>
    <InlineData("", "Please enter/select a target machine")>
    Public Sub NoApplicationListGoesBackToADesktop(ByVal server As String, ByVal message As String)
        ' Each row must give exactly one message and untick the published application choice,
        ' leaving rdXA checked: a farm with no applications, a server with no farm file (the
        ' client control throws), and an empty server.
        form.SrvList.Text = server
        Assert.Equal({message}, Answering(Sub() form.RdPubApp.Checked = True))
        Assert.True(form.rdXA.Checked)
    End Sub

    <Fact>
    Public Sub EmptyServerIsRefusedAndMarkedRed()
        form.SrvList.Text = ""
        ' Enter in an empty server box gives one message and colours the box red.
        Assert.Equal({"Please enter/select a target machine"}, Answering(Sub() Raise(form.SrvList, "KeyDown", New KeyEventArgs(Keys.Enter))))
        Assert.Equal(Drawing.Color.Red, form.SrvList.BackColor)
    End Sub

    <Fact>
    Public Sub DesktopBrokerConnectionWarnsAndWritesTheDesktopFile()
        ' Choosing the desktop broker option shows one warning, and the ICA file then gets a
        ' [Desktop] section with UserName and an empty Domain.
        Dim shown = Answering(Sub() form.RdXD.Checked = True)
        Assert.StartsWith("The target machine must be in High Availability Mode.", shown.Single())
        Assert.Contains(Lines("[Desktop]", "UserName = tester", "Domain= ", "Address=srv01"), Connect(form))
    End Sub

    <Fact>
    Public Sub PasswordConnectsThroughTheClientControl()
        ' Once a password is entered and the box is left, two of the five tabs are hidden and Save
        ' is disabled; Connect then sets the properties of AxICAClient1 instead of writing a file.
        form.Pwd.Text = "secret"
        Raise(form.Pwd, "Leave")
        Assert.Equal(3, form.TabControl1.TabPages.Count)
        Assert.False(form.BtnSave.Enabled)
        form.DisplaySize.Text = "1280x1024"
        form.DisplayColor.Text = "8 bit"
        form.CPM.Checked = False
        form.Browser2.Checked = True
        form.BtnConnect.PerformClick()
        Dim client = form.AxICAClient1
        Assert.Equal({"srv01", "tester", "UDP", "srv01"}, {client.Address, client.Username, client.BrowserProtocol, client.TCPBrowserAddress})
        Assert.Equal({1280, 1024}, {client.DesiredHRes, client.DesiredVRes})
        Assert.Equal(WFICALib.ICAColorDepth.Color256, client.DesiredColor)
        Assert.False(client.CPMAllowed)
        ' The next connect takes the choices as they are then.
        form.RdPubApp.Checked = True
        form.PubAppList.Text = "Notepad"
        form.BtnConnect.PerformClick()
        form.rdXA.Checked = True
        form.CPM.Checked = True
        form.BtnConnect.PerformClick()
        Assert.Equal({"srv01", ""}, {client.Address, client.InitialProgram})
        Assert.True(client.CPMAllowed)
        ' Clearing the password and leaving the box brings back all five tabs.
        form.Pwd.Text = ""
        Raise(form.Pwd, "Leave")
        Assert.Equal(5, form.TabControl1.TabPages.Count)
    End Sub

    <Fact>
    Public Sub IcaFileButtonSavesWhereChosen()
        ' The file is expected under the userprofile folder and named after the server; it is
        ' deleted first so the assertions read this run's file.
        Dim saved = Path.Combine(Environment.GetEnvironmentVariable("userprofile"), "srv01.ica")
        File.Delete(saved)
        Dim shown = Answering(Sub() form.BtnCreateICA.PerformClick())
        Assert.Equal({"Save As", "File saved in " & saved}, shown)
        Assert.Contains(Lines("[srv01]", "Address=srv01"), File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub ClosingRemembersTheSettings()
        ' The server history is stored as one value separated by semicolons; on close, the newly
        ' typed srvC is put ahead of srvA and srvB.
        Settings().SetValue("server", "srvA;srvB")
        Dim first = StartForm1()
        first.SrvList.Text = "srvC"
        first.Username.Text = "alice"
        first.XMLPort.Text = "8081"
        ' The selected tab is also stored on close and restored at the next start.
        first.TabControl1.SelectedIndex = 2
        first.Close()
        Dim second = StartForm1()
        Assert.Equal({"srvC", "srvA", "srvB"}, second.SrvList.Items.Cast(Of String)())
        Assert.Equal({"srvC", "alice", "8081"}, {second.SrvList.Text, second.Username.Text, second.XMLPort.Text})
        Assert.Equal(2, second.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub CommandLineLaunchesAPublishedApplication()
        ' The /s argument carries the XML port after the server name, which a published
        ' application needs, as the next theory shows.
        Assert.Contains("ICA session Notepad: Address=Notepad InitialProgram=#Notepad BrowserProtocol=HTTPonTCP BrowserAddress=srv01:8080",
                        RunProgram("/s:srv01:8080 /a:Notepad"))
    End Sub

    <Theory>
    <InlineData("/a:Notepad", "ERROR: PubApp specified without servername")>
    <InlineData("/s:srv01 /a:Notepad", "ERROR: XAServer specified without XMLPort when using PubApp")>
    Public Sub CommandLineRefusesAnApplicationWithoutServerAndPort(ByVal arguments As String, ByVal note As String)
        Assert.Contains(note, RunProgram("/debug " & arguments, note))
    End Sub

    <Fact>
    Public Sub QuickLaunchOfADesktopOrAnApplication()
        ' The quick launch values are set directly, before SaveICAFile: a server alone gives a
        ' desktop at 1024 wide with no browser address, while server:port with an application
        ' gives an HTTP browser address and a seamless session.
        QuickLaunch = True
        TargetSrv = "srv01"
        Dim desktop = File.ReadAllText(SaveICAFile(""))
        Assert.Contains(Lines("[srv01]", "Address=srv01"), desktop)
        Assert.Contains(Lines("DesiredHRes = 1024"), desktop)
        Assert.DoesNotContain("BrowserAddress", desktop)
        TargetSrv = "srv01:8080"
        TargetPubApp = "Notepad"
        Dim application = File.ReadAllText(SaveICAFile(""))
        Assert.Contains(Lines("HttpBrowserAddress=srv01:8080"), application)
        Assert.Contains(Lines("[Notepad]", "Address=Notepad", "InitialProgram=#Notepad"), application)
        Assert.Contains(Lines("TWIMode = True"), application)
    End Sub

End Class

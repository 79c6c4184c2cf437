' Persists and restores the launcher's settings in the current user's registry, and drives the
' main form's layout and option controls. On load, the handler parses command-line switches and
' sizes the form by screen DPI. It then makes sure the DaltaTo subkey exists and reads back the
' server list, tab, XML port, saved connections, user, domain and hotkeys; if a quick-launch
' switch was given, it starts a session and exits. On closing, the server list is merged and
' deduplicated, then written with user, domain, XML port and tab index under the same value names
' that Load reads, so the two handlers must agree on those names. Each registry step has its own
' Try, so a failure is logged and later steps still run.
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Save the default form settings upon closing
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim rootKey As RegistryKey
        Dim serverstring As String = ""
        ' Each of the four saves below reopens the HKCU subkey writable in its own Try. If the key
        ' is missing, OpenSubKey returns Nothing and SetValue throws; that failure, or a denied
        ' write, skips only that value and is logged.
        DebugNote("CLOSING : saving default settings and serverlist")
        'get the server list, remove duplicates
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU, True)
            ' The first pass keeps the first spelling of each server and drops later entries that
            ' match case-insensitively; wrapping both sides in semicolons makes it a whole-entry
            ' match. Example: items srv1, SRV1, srv2 give "srv1"; SRV1 is then skipped because
            ' ";srv1;" contains ";srv1;"; srv2 then gives "srv1;srv2".
            For Each it As String In SrvList.Items
                If serverstring = "" Then
                    serverstring = it
                ElseIf (";" & serverstring & ";").ToLower.Contains(";" & it.ToLower & ";") = False Then
                    serverstring = String.Concat(serverstring, ";", it)
                End If
            Next
            ' The second pass prepends any item whose lowercased text occurs nowhere in the
            ' accumulated string. Its test is a plain substring check, without the semicolon
            ' wrapping used in the first pass.
            For Each it As String In SrvList.Items
                If serverstring = "" Then
                    serverstring = it
                ElseIf (serverstring <> "") And (serverstring.ToLower.Contains(it.ToLower) = False) Then
                    serverstring = String.Concat(it, ";", serverstring)
                End If
            Next
            'add current servername in textbox
            If serverstring = "" Then
                serverstring = SrvList.Text
            ElseIf (serverstring <> "") And (SrvList.Text <> "") And ((";" & serverstring & ";").ToLower.Contains(";" & SrvList.Text.ToLower & ";") = False) Then
                serverstring = String.Concat(SrvList.Text, ";", serverstring)
            End If
            DebugNote("setting server list : " & serverstring)
            ' The list is stored as one semicolon-separated string under "server", and Load splits
            ' it on ";" again.
            rootKey.SetValue("server", serverstring)
        Catch ex As Exception
            DebugNote("Error : Could save server list " + ex.Message)
        End Try

        'Save all good reg keys
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU, True)
            rootKey.SetValue("username", Username.Text)
            rootKey.SetValue("domain", Domain.Text)
        Catch ex As Exception
            DebugNote("Error : Could save user & domain " + ex.Message)
        End Try

        'write the current XML port
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU, True)
            rootKey.SetValue("XML", XMLPort.Text)
        Catch ex As Exception
            DebugNote("Error : Could save XML " + ex.Message)
        End Try


        'write the current tab index : 0 or 1
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU, True)
            ' The index is saved as a string and Load converts it back with CType, so a value that
            ' is not a number fails there and is only logged.
            rootKey.SetValue("tab", TabControl1.SelectedIndex.ToString, RegistryValueKind.String)
        Catch ex As Exception
            DebugNote("Error : Could save tabindex " + ex.Message)
        End Try

    End Sub

    'windows Form is loaded & initialized
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rootKey As RegistryKey
        Dim setflag As Boolean
        Dim ServerList As String
        Dim clientCommand As String
        Dim SavedTabIndex As String
        Dim SavedXMLPort As String
        Dim exitFlag As Boolean = False
        Dim hotKey As String
        Dim regCounter As Integer
        Dim dpiX As Single
        Dim dpiY As Single
        'First Step : verify if essential prerequisites are met
        'Can I write into Software\Obrotro\DaltaTo [in Read Write]
        'Is Obrotro ICA Client available [in Read Only]
        'Command Line arguments are...
        ForceDebug = True
        ' ForceDebug is raised just for the STARTING note and then cleared; the /debug argument
        ' below can turn it back on.
        DebugNote("STARTING")
        ForceDebug = False
        'make the Client have the same ClientName that the computer
        AxICAClient1.ClientName = My.Computer.Name

        ' Switches are found with Contains, but their value is taken with Substring(3), so each
        ' switch is expected at the start of its argument: "/s:srv1:2000" yields TargetSrv
        ' "srv1:2000". Only /sso is matched case-insensitively, and any of /s:, /q: or /a: sets
        ' QuickLaunch.
        If My.Application.CommandLineArgs.Count > 0 Then
            For Each theArgument In My.Application.CommandLineArgs
                If theArgument.Contains("/debug") Then
                    ForceDebug = True
                End If
                If theArgument.Contains("/s:") Then
                    QuickLaunch = True
                    TargetSrv = theArgument.Substring(3)
                    DebugNote("Target XenApp : " & TargetSrv)
                End If
                If theArgument.Contains("/q:") Then
                    CustomICA = theArgument.Substring(3)
                    DebugNote("Custom ICA : " & CustomICA)
                    QuickLaunch = True
                End If
                If theArgument.Contains("/a:") Then
                    QuickLaunch = True
                    TargetPubApp = theArgument.Substring(3)
                    DebugNote("Target pubapp : " & TargetPubApp)
                End If
                If theArgument.ToLower.Contains("/sso") Then
                    BtnSSO.Checked = True
                End If
            Next
        End If
        ' Application.Exit does not stop this handler, and the rest of Load still runs. The
        ' exitFlag is what keeps the quick launch at the end from starting.
        If (Not TargetPubApp = "") And TargetSrv = "" Then
            DebugNote("ERROR: PubApp specified without servername")
            MsgBox("the /s: switch is mandatory when using /a: switch." & vbCrLf & "Please specify both when launching the tool", MsgBoxStyle.Critical)
            exitFlag = True
            Application.Exit()
        End If
        ' With /a:, the server must carry its XML port after a colon, as in "srv1:2000".
        If (Not TargetSrv = "") And (Not TargetSrv.Contains(":")) And (Not TargetPubApp = "") Then
            DebugNote("ERROR: XAServer specified without XMLPort when using PubApp")
            MsgBox("the XML port in the /s: switch is mandatory when using /a: switch." & vbCrLf & "Please specify the XML port when launching the tool", MsgBoxStyle.Critical)
            exitFlag = True
            Application.Exit()
        End If
        'special case, the command line has /s without XML but with /q : clean up the target
        If (TargetPubApp = "") And (Not TargetSrv = "") And (TargetSrv.Contains(":")) Then
            TargetSrv = TargetSrv.Substring(0, TargetSrv.IndexOf(":"))
            DebugNote("Only TargetSrv set & XML port specified, removing : " & TargetSrv)
        End If

        'Last but not least, get the dpi settings to adjust the size of the Control Panel
        'and the buttons
        Using graphic1 As Graphics = Me.CreateGraphics
            dpiX = graphic1.DpiX
            dpiY = graphic1.DpiY
        End Using
        ' Below 100 dpi on either axis (96 is the usual 100% setting), the collapsed form is
        ' 408x120; otherwise it is 508x140. The button positions are the same in both cases.
        ' BtnOptions_Click repeats these numbers when collapsing, so both places must change
        ' together.
        If (dpiX < 100) Or (dpiY < 100) Then
            Me.Size = New System.Drawing.Size(408, 120)
            BtnOptions.Location = New System.Drawing.Point(267, BtnOptions.Location.Y)
            BtnConnect.Location = New System.Drawing.Point(70, BtnConnect.Location.Y)
        Else
            Me.Size = New System.Drawing.Size(508, 140)
            BtnOptions.Location = New System.Drawing.Point(267, BtnOptions.Location.Y)
            BtnConnect.Location = New System.Drawing.Point(70, BtnConnect.Location.Y)
        End If
        'Init somehow complete, let's get rolling

        'verify if we can write into software/obrotro/quicklaunch & get it
        Try
            setflag = True
            ' OpenSubKey returns Nothing when Software\Obrotro is absent. GetSubKeyNames then
            ' throws, and that takes the fatal exit below.
            rootKey = Registry.CurrentUser.OpenSubKey("Software\Obrotro", True)
            ' Subkey names are compared lowercased, so an existing key in any capitalization
            ' counts and is not created again.
            For Each kn As String In rootKey.GetSubKeyNames
                If kn.ToLower = "daltato" Then
                    setflag = False
                End If
            Next kn
            If setflag = True Then
                rootKey.CreateSubKey("DaltaTo")
            End If
            'ok CQL registry exists
        Catch ex As Exception
            DebugNote("ERROR: Could not write to registry " + ex.Message)
            MsgBox("FATAL ERROR:" & vbCrLf & "Could not create the DaltaTo registry", MsgBoxStyle.Critical)
            exitFlag = True
            Application.Exit()
        End Try

        'If I can write to CU, then let's see if Obrotro ICA is installed & if so check version
        Try
            ' Takes the text after the first dot of the version string and converts it to a
            ' number; e.g. "11.7" gives 7. That value is at least 7, so Browser2 is disabled here
            ' and on the two other forms, and Label21 is shown. With no dot, InStr returns 0 and
            ' the whole string is used. A remainder that does not convert throws and is only
            ' logged.
            If CDbl(Mid(AxICAClient1.Version, InStr(AxICAClient1.Version, ".") + 1)) >= 7 Then
                Browser2.Enabled = False
                CustomICAProp.Browser2.Enabled = False
                CustomICAWizard.Browser2.Enabled = False
                Label21.Visible = True
            End If
        Catch ex As Exception
            DebugNote("Error : could not get ICA client version " + ex.Message)
        End Try
        'got ICA, got Obrotro registry (Software\Obrotro)

        Try
            'KEY 1 : get server list stored in HKCU\Software\Obrotro\DaltaTo\server
            'get the server list
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU)
            ' GetValue returns the "" default when the value is absent, so on a first run the list
            ' stays empty and nothing is selected.
            ServerList = rootKey.GetValue("server", "")
            DebugNote("found servers " & ServerList)
            'Add the servers in the serverlist from registry
            If Not ServerList = "" Then
                For Each it As String In Split(ServerList, ";")
                    SrvList.Items.Add(it)
                Next
            End If
            'select first one from the list
            If SrvList.Items.Count > 0 Then SrvList.SelectedItem = SrvList.Items(0)
        Catch ex As Exception
            DebugNote("Could read CQL server list " + ex.Message)
        End Try

        'KEY 3 : get last used TabIndex from HKCU\Software\Obrotro\DaltaTo\tab
        Try
            'tab index
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU)
            SavedTabIndex = rootKey.GetValue("tab", "")
            If Not SavedTabIndex = "" Then
                ' CType throws on a non-numeric string; the Catch then logs it and the tab shown
                ' at design time stays selected.
                TabControl1.SelectedIndex = CType(SavedTabIndex, Integer)
            End If
        Catch ex As Exception
            DebugNote("Could read tabindex " + ex.Message)
        End Try

        'KEY 4 : get Saved XML port from HKCU\Software\Obrotro\DaltaTo\XML
        Try
            'XML port
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU)
            SavedXMLPort = rootKey.GetValue("XML", "")
            If Not SavedXMLPort = "" Then XMLPort.Text = SavedXMLPort
        Catch ex As Exception
            DebugNote("Could read XML " + ex.Message)
        End Try

        Try
            ' This reads the default value of the WinFrameICA open command. If the key is missing,
            ' rootKey is Nothing, GetValue throws, and the tool exits as fatal. If the key has no
            ' default value, Nothing equals "" in VB, and icalocation is left unchanged.
            rootKey = Registry.ClassesRoot.OpenSubKey("WinFrameICA\shell\open\command")
            clientCommand = rootKey.GetValue("")
            DebugNote("icalocation " & clientCommand)
            If Not clientCommand = "" Then
                ' Drops the first character and the last six. For a command shaped like
                ' "C:\dir\client.exe" "%1", that removes the opening quote and the closing quote,
                ' space and quoted %1, leaving the bare executable path.
                icalocation = clientCommand.Substring(1, clientCommand.Length - 7)
                DebugNote("icalocation set to " & icalocation)
            End If
        Catch ex As Exception
            DebugNote("FATAL ERROR : COuld not locate ICA client " + ex.Message)
            MsgBox("FATAL ERROR: Could not locate ICA client !" & vbCrLf & "The tool will now exit.", MsgBoxStyle.Critical)
            exitFlag = True
            Application.Exit()
        End Try

        'OK, it seems we got good Obrotro keys !
        'enumerate subkeys of custom-made shortcuts to immediately launch ICA connections stored in registry
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU)
            ' Every subkey under the DaltaTo key becomes a saved-connection item named after the
            ' key, with image index 1. A double click later passes that name to LaunchICASession.
            For Each ss As String In rootKey.GetSubKeyNames
                ListView1.Items().Add(ss, 1)
            Next
        Catch ex As Exception
            DebugNote("Could not retrieve subkeys for custom ICA connections : " + ex.Message)
        End Try

        'Get user/domain keys from standard ICA connection
        Try
            rootKey = Registry.CurrentUser.OpenSubKey(HKCU)
            ' GetValue without a default returns Nothing for a missing value, which leaves the box
            ' empty. The environment variables username and domainname then fill any gap.
            Username.Text = rootKey.GetValue("username")
            Domain.Text = rootKey.GetValue("domain")
            'check if those key are available, necessary or not
            If Username.Text = "" Then Username.Text = Environ("username")
            If Domain.Text = "" Then Domain.Text = Environ("domainname")

        Catch ex As Exception
            DebugNote("Could not retrieve regkeys for username & domainname : " + ex.Message)
        End Try

        'enumerate all hotkeys params & state controls
        Try
            ' Slots 1 to 9 hold the controls for keys 1 to 9, and slot 10 holds those for key 0;
            ' slot 0 is not filled here. An index outside the arrays throws and is treated as
            ' fatal.
            mFuncHK(1) = FuncHK1
            mFuncHK(2) = FuncHK2
            mFuncHK(3) = FuncHK3
            mFuncHK(4) = FuncHK4
            mFuncHK(5) = FuncHK5
            mFuncHK(6) = FuncHK6
            mFuncHK(7) = FuncHK7
            mFuncHK(8) = FuncHK8
            mFuncHK(9) = FuncHK9
            mFuncHK(10) = FuncHK0
            mShiftHK(10) = ShiftHK0
            mShiftHK(1) = ShiftHK1
            mShiftHK(2) = ShiftHK2
            mShiftHK(3) = ShiftHK3
            mShiftHK(4) = ShiftHK4
            mShiftHK(5) = ShiftHK5
            mShiftHK(6) = ShiftHK6
            mShiftHK(7) = ShiftHK7
            mShiftHK(8) = ShiftHK8
            mShiftHK(9) = ShiftHK9

        Catch ex As Exception
            DebugNote("ERROR: Could not enumerate the HotKeys controls, ABORT")
            MsgBox("FATAL ERROR: Could not initialize the Hotkey component", MsgBoxStyle.Critical)
            exitFlag = True
            Application.Exit()
        End Try

        'initialize all possible values of the HotKeys :
        'alt+0123456789 & ctrl+alt+0123456789 : 20 combinations in total
        DefaultHK()

        'get custom hotkey from registry
        Try
            ' This runs after DefaultHK, so stored choices overwrite the defaults. Values are
            ' named Hotkey1Shift and Hotkey1Char through Hotkey10Shift and Hotkey10Char, each a
            ' combo box index stored as a string. Because a single Try wraps the loop, one bad
            ' value skips all later slots.
            DebugNote("Customize hotkeys from registry")
            For regCounter = 1 To 10
                hotKey = Registry.CurrentUser.OpenSubKey(HKCU).GetValue("Hotkey" & regCounter & "Shift", "")
                If Not hotKey = "" Then
                    DebugNote("Control " & regCounter & " found HKShift " & hotKey)
                    mShiftHK(regCounter).SelectedIndex = CType(hotKey, Integer)
                    DebugNote("Forced Shift HotKey to " & mShiftHK(regCounter).SelectedIndex)
                End If
                hotKey = Registry.CurrentUser.OpenSubKey(HKCU).GetValue("Hotkey" & regCounter & "Char", "")
                If Not hotKey = "" Then
                    DebugNote("found HKChar " & hotKey)
                    mFuncHK(regCounter).SelectedIndex = CType(hotKey, Integer)
                    DebugNote("Forced Function HotKey to " & mFuncHK(regCounter).SelectedIndex)
                End If
            Next
        Catch ex As Exception
            DebugNote("Could not get custom HotKeys " + ex.Message)
        End Try
        'End of Hotkeys initialization
        'End of load controls

        'Init complete, setup Commandcaster controls to "normal" value
        CAMLevel.SelectedIndex = 2
        ' Together with CAMLevel above, these fixed indexes are applied on every start; none of
        ' them is read from or written to the registry here.
        SecureICA.SelectedIndex = 0
        DisplaySize.SelectedIndex = 7
        DisplayColor.SelectedIndex = 3
        WinKeyChoice.SelectedIndex = 2
        'lauchn session if call is from command line

        If QuickLaunch And (Not exitFlag) Then
            ' An empty name is passed here, whereas a double-clicked saved connection passes its
            ' subkey name. The application exits right after the call, so the form is never used
            ' interactively in this mode.
            LaunchICASession("")
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Toggles between the collapsed and expanded layouts, using the button's own caption as the
    ''' state. The two caption strings must therefore stay exactly as written.
    ''' </summary>
    Private Sub BtnOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOptions.Click
        Dim dpiX As Single
        Dim dpiY As Single
        Using graphic1 As Graphics = Me.CreateGraphics
            dpiX = graphic1.DpiX
            dpiY = graphic1.DpiY
        End Using
        'Check if the bigger panel is shrinked and resize the form accordingly
        If BtnOptions.Text = "Options >>" Then
            BtnOptions.Text = "<< Options"
            Me.AutoSize = True
            Me.Size = New System.Drawing.Size(603, 468)
            BtnOptions.Location = New System.Drawing.Point(407, BtnOptions.Location.Y)
            BtnConnect.Location = New System.Drawing.Point(127, BtnConnect.Location.Y)

            ' Every expansion resets the connection type to rdXA.
            rdXA.Checked = True

        Else
            BtnOptions.Text = "Options >>"
            Me.AutoSize = False
            If (dpiX < 100) Or (dpiY < 100) Then
                Me.Size = New System.Drawing.Size(408, 120)
                BtnOptions.Location = New System.Drawing.Point(267, BtnOptions.Location.Y)
                BtnConnect.Location = New System.Drawing.Point(70, BtnConnect.Location.Y)
            Else
                Me.Size = New System.Drawing.Size(508, 140)
                BtnOptions.Location = New System.Drawing.Point(267, BtnOptions.Location.Y)
                BtnConnect.Location = New System.Drawing.Point(70, BtnConnect.Location.Y)
            End If
        End If
    End Sub

    Private Sub XMLPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XMLPort.TextChanged
        XMLPort.ForeColor = Color.Black
    End Sub

    'enable the XML port only when Browser1 is checked
    Private Sub Browser1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Browser1.CheckedChanged
        If Browser1.Checked Then
            XMLPort.Enabled = True
        Else
            XMLPort.Enabled = False
        End If
    End Sub

    'check for pub app
    Private Sub RdPubApp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdPubApp.CheckedChanged
        Dim xareply As Integer = 0
        'only request if RdPubApp is checked and live connection
        If RdPubApp.Checked Then
            ' An empty target marks the combo box red and switches back to rdXA before any lookup
            ' is tried.
            If SrvList.Text = "" Then
                MsgBox("Please enter/select a target machine", MsgBoxStyle.Exclamation)
                SrvList.BackColor = Color.Red
                rdXA.Checked = True
                Exit Sub
            End If
            ' GetListPubApps fills PubAppList, given the form, progress bar and Browser1. Only a
            ' return of 4 counts as success, and any other value reverts to rdXA. A success with
            ' an empty list leaves PubAppList hidden.
            xareply = GetListPubApps(Me, PubAppList, ProgressBar1, Browser1)
            If xareply <> 4 Then
                MsgBox("Error: could not get the list of published applications", MsgBoxStyle.Exclamation)
                rdXA.Checked = True
            ElseIf PubAppList.Items.Count > 0 Then
                PubAppList.Visible = True
                DisableLB.Visible = True
            End If
        Else
            ' Clearing the option hides the list and DisableLB together.
            PubAppList.Visible = False
            DisableLB.Visible = False
        End If
    End Sub

    Private Sub RdXD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdXD.CheckedChanged
        If RdXD.Checked = True Then
            ' This is only a notice; checking RdXD changes nothing else in this handler.
            MsgBox("The target machine must be in High Availability Mode." & vbCrLf & "Consult CTX127564 and the XenDesktop 5 section on eDocs.", MsgBoxStyle.Exclamation, "Direct connection to XenDesktop 5")
        End If
    End Sub


    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        ' The context menu is chosen on each right click from the first selected item. The "Add
        ' ICA Connection" entry gets no menu, and saved connections get ContextMenuStrip1.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ListView1.SelectedItems(0).Text = "Add ICA Connection" Then
                ListView1.ContextMenuStrip = Nothing
                DebugNote("NO MENU")
            Else
                ListView1.ContextMenuStrip = ContextMenuStrip1
                DebugNote("MENU")
            End If
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The same "Add ICA Connection" caption separates the wizard entry from saved
            ' connections, so a saved connection with that exact name opens the wizard instead.
            If ListView1.SelectedItems(0).Text = "Add ICA Connection" Then
                CustomICAWizard.ShowDialog()
            Else
                'custom ica launch
                Cursor = Cursors.AppStarting
                ' The busy cursor stays until LaunchICASession returns.
                LaunchICASession(ListView1.SelectedItems(0).Text)
                Cursor = Cursors.Default
            End If
        End If
    End Sub

End Class

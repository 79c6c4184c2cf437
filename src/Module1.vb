Imports Microsoft.Win32
Imports System.IO
Module Module1
    ' different elements that are used by both Form and CustomICAWizatd
    Private Declare Sub OutputDebugString Lib "kernel32.dll" (ByVal lpOutputString As String)
    ''' <summary>
    ''' Registry path under HKEY_CURRENT_USER. Each saved connection is a subkey of it, opened by
    ''' name in SaveICAFile4CustomICA.
    ''' </summary>
    Public HKCU As String = "Software\Obrotro\DaltaTo"
    ''' <summary>
    ''' Client executable started by Shell, quoted, with the quoted ICA file path after one space.
    ''' </summary>
    Public icalocation As String = ""
    ''' <summary>
    ''' Name of a saved profile subkey. When it is non-empty, LaunchICASession builds the file from
    ''' that profile whatever source is passed.
    ''' </summary>
    Public CustomICA As String = ""
    ''' <summary>
    ''' Declared with upper bound 10, so each of these arrays has 11 elements, and only 1 to 10 are
    ''' used.
    ''' </summary>
    Public mFuncHK(10) As System.Windows.Forms.ComboBox 'contains the function key 
    Public mShiftHK(10) As System.Windows.Forms.ComboBox 'contains the shift part of the hotkey
    Public HKchar(10) As String 'contains the function key during the conversion process
    Public HKShift(10) As String 'contains the shift part of the hotkey during the conversion process
    Public ForceDebug As Boolean
    ''' <summary>
    ''' When True, SaveICAFile takes TargetSrv and TargetPubApp instead of the form's server and
    ''' application.
    ''' </summary>
    Public QuickLaunch As Boolean 'variable used to know if in quick launch mode or registry mode...
    Public CmdLine As Boolean
    Public TargetSrv As String = ""
    ''' <summary>
    ''' Empty means a server desktop target. Non-empty makes it a seamless published-app launch.
    ''' </summary>
    Public TargetPubApp As String = ""
    Public SaveConnection As Boolean = False
    Public colRemovedTabs As New Collection
    Public Selmevo As Boolean
    Public Sub DebugNote(ByVal Out As String)
        ' Nothing is sent unless ForceDebug is set. Each line is prefixed with "CQL" and the
        ' application version.
        If ForceDebug Then OutputDebugString("CQL " & My.Application.Info.Version.ToString & " -- " & Out)
    End Sub
    Public Function GetListPubApps(ByVal source As System.Windows.Forms.Form, ByVal target As System.Windows.Forms.ComboBox, ByVal bar As System.Windows.Forms.ProgressBar, ByVal rad As System.Windows.Forms.RadioButton) As Integer
        ' Enumerate published apps and store the information in a ComboBox
        '
        ' target : the ComboBox to populate
        ' source : the form caling GetListPubApps
        ' bar : progress bar
        ' rad : when checked, the browsing is done via http instead of udp
        '
        ' return value
        ' 1 = error when enumerating apps
        ' 2 = error when retrieving app name
        ' 3 = no app found
        ' 4 = success
        ' 
        Dim errcode As Integer
        Dim enumICA As Integer = 0
        Dim AppCount As Integer = 0
        Dim appidx As Integer = 0
        Dim appName As String = ""
        debugnote("Enter GetListPubApps()")
        errcode = 0
        ' Every return below restores the arrow cursor and hides the bar. A new exit path needs
        ' the same two steps.
        source.Cursor = Cursors.WaitCursor
        target.Items.Clear()
        ' The bar shows 1 of 10 until the real count replaces Maximum.
        bar.Maximum = 10
        bar.Value = 1
        bar.Visible = True
        If Not rad.Checked Then
            ' The browser address comes from the form whose caption equals source.Text. When no
            ' caption matches, the control keeps whatever address an earlier call set.
            Form1.AxICAClient1.BrowserProtocol = "UDP" 'This is set to handle down lined single hop browsing
            ' need to know from where this method was called in order to know 
            ' which server is used as the browser 
            if source.Text = Form1.Text then             ' in this situation, its the main section of Form1 that is used
                debugnote(Form1.SrvList.Text)
                Form1.AxICAClient1.LocTCPBrowserAddress = Form1.SrvList.Text
                Form1.AxICAClient1.TCPBrowserAddress = Form1.SrvList.Text
            elseif source.Text = CustomICAWizard.Text
                ' Its a custom ICA File that is about to be created, the white list is calling upon the listed servers
                Form1.AxICAClient1.LocTCPBrowserAddress = CustomICAWizard.XASrv.Text
                Form1.AxICAClient1.TCPBrowserAddress = CustomICAWizard.XASrv.Text
            elseif source.Text = CustomICAProp.text
                ' Its a custom ICA File that is about to be created, the white list is calling upon the listed servers
                Form1.AxICAClient1.LocTCPBrowserAddress = CustomICAProp.XASrv.Text
                Form1.AxICAClient1.TCPBrowserAddress = CustomICAProp.XASrv.Text
            end if
            debugnote("selected server tcp : " & Form1.AxICAClient1.TCPBrowserAddress)
        Else
            'Http mode
            Form1.AxICAClient1.BrowserProtocol = "HTTPonTCP"
            ' need to know from where this method was called in order to know 
            ' which server is used as the browser 
            if source.Text = Form1.Text then             ' in this situation, its the main section of Form1 that is used
                debugnote(Form1.SrvList.SelectedText)
                Form1.AxICAClient1.LocHTTPBrowserAddress = Form1.SrvList.Text & ":" & Form1.XMLPort.Text
                Form1.AxICAClient1.HttpBrowserAddress = Form1.SrvList.Text & ":" & Form1.XMLPort.Text
            elseif source.Text = CustomICAWizard.Text
                ' Its a custom ICA File that is about to be created, the white list is calling upon the listed servers
                Form1.AxICAClient1.LocHTTPBrowserAddress = CustomICAWizard.XASrv.Text & ":" & CustomICAWizard.XMLPort.Text
                Form1.AxICAClient1.HttpBrowserAddress = CustomICAWizard.XASrv.Text & ":" & CustomICAWizard.XMLPort.Text
            elseif source.Text = CustomICAProp.text
                ' Its a custom ICA File that is about to be created, the white list is calling upon the listed servers
                Form1.AxICAClient1.LocHTTPBrowserAddress = CustomICAProp.XASrv.Text & ":" & CustomICAProp.XMLPort.Text
                Form1.AxICAClient1.HttpBrowserAddress = CustomICAProp.XASrv.Text & ":" & CustomICAProp.XMLPort.Text
            end if
            debugnote("selected server http : " & Form1.AxICAClient1.HttpBrowserAddress)
        End If
        debugnote("Browser Protocol : " & Form1.AxICAClient1.BrowserProtocol)
        ' errcode is set to the stage number before each Try, so a catch returns the stage that
        ' failed: 1 here, 2 for the name loop.
        errcode = 1
        Try
            'in case of connectivity problem, exception is raised and no dialog pop-up
            enumICA = Form1.AxICAClient1.EnumerateApplications()
            debugnote("enumICA " & enumICA)
            AppCount = Form1.AxICAClient1.GetEnumNameCount(enumICA)
            debugnote("Number of apps found " & AppCount)
        Catch ec As Exception
            debugnote("ERROR when enumerating apps " & ec.Message)
            bar.Visible = False
            source.Cursor = Cursors.Arrow
            Return errcode
        End Try
        ' retrieve published app names and create a table of them
        '
        ' A potential probelm is that the keys may not be sequential, one may be missing thus it uarts the ennumeration 
        ' checking if a key is valid will not work since the method GetKeyValueType does not support returning an error
        errcode = 2
        bar.Maximum = AppCount
        Try
            ' The range includes AppCount, so AppCount + 1 indexes are requested and bar.Value
            ' runs from 0 to AppCount, never above Maximum. Empty names are skipped. One exception
            ' ends the loop with code 2, and names already added stay in target.
            For appidx = 0 To AppCount
                bar.Value = appidx
                appName = Form1.AxICAClient1.GetEnumNameByIndex(enumICA, appidx)
                If appName <> "" Then
                    target.Items.Add(appName)
                    debugnote("Adding " & appName)
                End If
            Next
        Catch ec As Exception
            debugnote("ERROR when retrieve apps names, round " & appidx & " " & ec.Message)
            bar.Visible = False
            source.Cursor = Cursors.Arrow
            Return errcode
        End Try
        ' The list is sorted only when at least one name was found.
        If target.Items.Count > 0 Then
            errcode = 4
            target.BeginUpdate()
            target.Sorted = True
            target.Refresh()
            target.EndUpdate()
        Else
            ' The ComboBox is hidden when nothing is found and is not shown again here.
            target.Visible = False
            errcode = 3
        End If
        bar.Visible = False
        source.Cursor = Cursors.Arrow

        debugnote("Exit GetListPubApps() " & errcode)
        Return errcode
    End Function
    ''' <summary>
    ''' Starts a session. A non-empty password uses the embedded control directly. Otherwise an ICA
    ''' file is written and passed to the client at icalocation, and a failure is reported by
    ''' message box.
    ''' </summary>
    Public Sub LaunchICASession(ByVal source As String)
        ' Establish the ICA Session
        ' The source is usually used when launching manually via the GUI. 
        ' It can also be left empty   e.g. in cmd mode, icainfo stored in the temp folder
        ' or in scripting with a redirection to a temp folder created by a script
        Dim RC As Integer
        Dim newICAFileLocation As String
        debugnote("LaunchICASession enter")
        If Form1.Pwd.Text <> "" Then
            Form1.AxICAClient1.Launch = True
            debugnote("ICO SDK in use")
            If Not Form1.Browser1.Checked Then
                ' Browsing via UDP
                Form1.AxICAClient1.BrowserProtocol = "UDP" 'This is set to handle down lined single hop browsing
                Form1.AxICAClient1.LocTCPBrowserAddress = Form1.SrvList.Text
                Form1.AxICAClient1.TCPBrowserAddress = Form1.SrvList.Text
                debugnote("selected server tcp : " & Form1.AxICAClient1.TCPBrowserAddress)
            Else
                'Browsing via http
                Form1.AxICAClient1.BrowserProtocol = "HTTPonTCP"
                Form1.AxICAClient1.LocHTTPBrowserAddress = Form1.SrvList.Text & ":" & Form1.XMLPort.Text
                Form1.AxICAClient1.HttpBrowserAddress = Form1.SrvList.Text & ":" & Form1.XMLPort.Text
                debugnote("selected server http : " & Form1.AxICAClient1.HttpBrowserAddress)
            End If
            debugnote("Browser Protocol : " & Form1.AxICAClient1.BrowserProtocol)
            ' Verify the status of the CPM and CDM checkbox, disabling is considered in Form1.vb 
            ' during the startup phase.
            Form1.AxICAClient1.CPMAllowed = Form1.CPM.Checked
            Form1.AxICAClient1.CDMAllowed = Form1.CDM.Checked
            ' Configure the application
            if Form1.RdPubApp.Checked then
                Form1.AxICAClient1.InitialProgram = "#" & Form1.PubAppList.text
                Form1.AxICAClient1.Address = Form1.PubAppList.Text
            else
                Form1.AxICAClient1.InitialProgram = ""
                Form1.AxICAClient1.Address = Form1.SrvList.text
            end if
            Form1.AxICAClient1.ClientAudio = Form1.CAM.Checked
            Form1.AxICAClient1.KeyboardTimer = CInt(Form1.KBTimer.Value)
            Form1.AxICAClient1.MouseTimer = CInt(Form1.MouseTimer.value)
            '
            Select Case Form1.DisplaySize.Text
                Case "1024x768"
                    Form1.AxICAClient1.DesiredHRes = 1024
                    Form1.AxICAClient1.DesiredVRes = 768
                    Form1.AxICAClient1.TWIMode = False
                Case "1280x1024"
                    Form1.AxICAClient1.DesiredHRes = 1280
                    Form1.AxICAClient1.DesiredVRes = 1024
                    Form1.AxICAClient1.TWIMode = False
                Case "1600x1200"
                    Form1.AxICAClient1.DesiredHRes = 1600
                    Form1.AxICAClient1.DesiredVRes = 1200
                    Form1.AxICAClient1.TWIMode = False
                Case "800x600"
                    Form1.AxICAClient1.DesiredHRes = 800
                    Form1.AxICAClient1.DesiredVRes = 600
                    Form1.AxICAClient1.TWIMode = False
                Case "640x480"
                    Form1.AxICAClient1.DesiredHRes = 640
                    Form1.AxICAClient1.DesiredVRes = 480
                    Form1.AxICAClient1.TWIMode = False
                Case "Full Screen"
                    ' An unsuffixed &HFFFFFFFF literal is the Integer -1. The ICA-file writers
                    ' below spell the same 32 bits as 4294967295.
                    Form1.AxICAClient1.DesiredHRes = &HFFFFFFFF
                    Form1.AxICAClient1.DesiredVRes = &HFFFFFFFF
                    Form1.AxICAClient1.TWIMode = False
                Case "Screen Percent"
                    Form1.AxICAClient1.TWIMode = False
                    ' CInt needs numeric text here and throws on anything else.
                    Form1.AxICAClient1.ScreenPercent = CInt(Form1.ScreenP100.Text)
                Case "Seamless"
                    Form1.AxICAClient1.TWIMode = True
                    ' In the event of normal application running with XA, make sure that the resolution is 1024x768
                    If Form1.rdXA.Checked Then
                        Form1.AxICAClient1.TWIMode = False
                        Form1.AxICAClient1.DesiredHRes = 1024
                        Form1.AxICAClient1.DesiredVRes = 768
                    End If
                ' Any other text, including empty, gives a seamless session without setting a
                ' resolution.
                Case Else
                    Form1.AxICAClient1.TWIMode = True
            End Select

            Form1.AxICAClient1.Username = Form1.Username.Text
            Form1.AxICAClient1.Domain = Form1.Domain.Text
            ' Unknown text falls back to 16M colours, the same as "24/32 bit".
            Select Case Form1.DisplayColor.Text
                Case "4 bit"
                    Form1.AxICAClient1.DesiredColor = WFICALib.ICAColorDepth.Color16
                Case "8 bit"
                    Form1.AxICAClient1.DesiredColor = WFICALib.ICAColorDepth.Color256
                Case "16 bit"
                    Form1.AxICAClient1.DesiredColor = WFICALib.ICAColorDepth.Color64K
                Case "24/32 bit"
                    Form1.AxICAClient1.DesiredColor = WFICALib.ICAColorDepth.Color16M
                Case Else
                    Form1.AxICAClient1.DesiredColor = WFICALib.ICAColorDepth.Color16M
            End Select
            ' Connect must stay last, after the password and every other property has been set.
            Form1.AxICAClient1.SetProp("Password", Form1.Pwd.Text)
            Form1.AxICAClient1.Connect()
            debugnote("LaunchICASession leaving, ICA session started")
            ' Because of this Exit Sub, the closing "LaunchICASession exit" note is only logged on
            ' the file path.
            Exit Sub
        Else
            ' Launching via wfcrun32
            '
            ' pre process
            ' 1. calling the method SaveICAFile to create a temp ica file in the temp folder
            '    this method returns the location of the generated file
            ' 2. starting the ICA client with the generated file
            debugnote("wfcrun32 will be used")

            ' This statement is set to prevent launching via HPC a seamless session
            If Form1.rdXA.Checked And Form1.DisplaySize.Text = "Seamless" Then Form1.DisplaySize.SelectedIndex = 0
            ' A non-empty CustomICA wins over source. It is not cleared here, so later launches
            ' keep using that profile until it is reset.
            If source <> "" Or CustomICA <> "" Then
                ' When CustomICA is set, it means that thhe method is called from the command line for instance
                ' or when an existing connection is launched from the Hot Launch tab
                ' when SaveConnection is tru, make sur that CustomICA is defined as well in order to save 
                ' the connectionin for the future sessions. This is only used when launched via command line with
                ' a specific ica file, not present when launched via the Hot Launch Tab
                If CustomICA <> "" Then source = CustomICA
                newICAFileLocation = SaveICAFile4CustomICA(source)
            Else
                ' Both branches make the same call. QuickLaunch changes the file content inside
                ' SaveICAFile, not the call made here.
                If QuickLaunch Then
                    debugnote("QuickLaunch mode")
                    newICAFileLocation = SaveICAFile("")
                Else
                    newICAFileLocation = SaveICAFile("")
                End If
            End If
            debugnote("location : " & newICAFileLocation)
            ' Both writers report failure with a string containing ERROR ("ERROR" or "ERROR1") in
            ' place of a path.
            If newICAFileLocation.Contains("ERROR") Then
                MsgBox("Could not create ICA file", MsgBoxStyle.Critical)
                Exit Sub
            End If

            debugnote("calling " & icalocation)
            ' With Wait set to False, Shell returns at once with the process ID in RC and does not
            ' wait for the session to end.
            RC = Shell("""" & icalocation & """ """ & newICAFileLocation & """", AppWinStyle.NormalFocus, False, -1)
        End If
        debugnote("LaunchICASession exit")
    End Sub
    ''' <summary>
    ''' Writes an ICA file from the Form1 choices, or from TargetSrv and TargetPubApp in quick
    ''' launch mode. An empty F2Save gives %TEMP%\DaltaTo.ica, which is truncated and
    ''' rewritten on every call.
    ''' </summary>
    Public Function SaveICAFile(ByVal F2Save As String) As String
        'When F2Save equal nothing, save in temp folder with a generic name
        '
        ' return the location of where the ICA file is saved
        ' in case of error, return ERROR
        '
        Dim locFile As String                                                ' location of the temporary ICA File
        Dim ICAH As StreamWriter                                            ' ICA file handle
        Dim idxHK As Integer                                                                ' index used to loop through the keypad
        debugnote("SaveICAFIle enter")
        If F2Save <> "" Then
            locFile = F2Save
        Else
            locFile = Environ("temp") & "\DaltaTo.ica"
        End If
        'quick launch mode does not support username/domain
        If Not QuickLaunch AndAlso (Form1.Domain.Text <> "" And Form1.Username.Text = "") Then
            MsgBox("Domain " & UCase(Form1.Domain.Text) & " has been entered but the username is empty." & vbCrLf & "You must fillout both fields", MsgBoxStyle.Critical)
            Return "ERROR"
        End If
        Try
            ' Append is False, so an existing file of that name is truncated.
            ICAH = New StreamWriter(locFile, False)
            debugnote("create file " & locFile)
        Catch e As Exception
            debugnote("ERROR: Could not create " & locFile & " " & e.Message)
            Return "ERROR1"
        End Try
        ' write all components of the ICA file
        debugnote("writing to file ")
        ' The XenDesktop branch writes a fixed desktop file. Of the form it uses only user name,
        ' domain and server, and it returns before any of the XenApp options are read.
        If Form1.RdXD.Checked Then
            ' XenDesktop is used
            debugnote("XD5 Mode")
            ICAH.WriteLine("[Encoding]")
            ICAH.WriteLine("InputEncoding = UTF8")                              ' With XD the encoding changes
            ICAH.WriteLine()
            ICAH.WriteLine("[ApplicationServers]")
            ICAH.WriteLine()
            ICAH.WriteLine("Desktop=")
            ICAH.WriteLine()
            ICAH.WriteLine("[Desktop]")
            ICAH.WriteLine("UserName = " & Form1.Username.Text)
            ICAH.writeline("Domain= " & Form1.Domain.Text)
            ICAH.WriteLine("Address=" & Form1.SrvList.Text)
            ICAH.WriteLine("AutologonAllowed=On")
            ICAH.WriteLine("BrowserProtocol = HTTPonTCP")
            ICAH.WriteLine("CGPAddress=*:2598")
            ICAH.WriteLine("TransportDriver = TCP/IP")
            ICAH.WriteLine("ClientAudio=On")
            ICAH.WriteLine("DesiredColor = 8")
            ICAH.WriteLine("DesiredHRes = 1024")
            ICAH.WriteLine("DesiredVRes = 768")
            ICAH.WriteLine("DoNotUseDefaultCSL=On")
            ICAH.WriteLine("FontSmoothingType = 0")
            ICAH.WriteLine("InitialProgram=#Desktop")
            ICAH.WriteLine("LPWD = 31")
            ICAH.WriteLine("Launcher = WI")
            ICAH.WriteLine("LocHttpBrowserAddress=!")
            ICAH.Close()
            debugnote("ICAfile created")
            debugnote("SaveICAFile done " & locFile)
            Return locFile
        Else
            'XenApp is used
            ICAH.WriteLine("[Encoding]")
            ICAH.WriteLine("InputEncoding = ISO8859_1")
            ICAH.WriteLine("[WFClient]")
            ICAH.WriteLine("Version=2")
            If Form1.DeleteICAFile.Checked Then ICAH.WriteLine("RemoveICAFile=Yes")
            If Form1.BtnSSO.Checked Then ICAH.WriteLine("EnableSSOnThruICAFile=On")
            '--- this section defines the local parameters
            If Form1.BitmapCaching.Checked And Form1.BitmapCaching.Enabled Then
                ICAH.WriteLine("PersistentCacheEnabled=On")
                ICAH.WriteLine("PersistentCachePath=" & Form1.BitmapLocationFolder.Text)
                If Form1.BitmapCacheSizeNew.Checked Then
                    ' Without BitmapCacheSizeNew no size is written, leaving the client's own
                    ' size.
                    ICAH.WriteLine("PersistentCacheSize=" & Form1.BitmapCacheSize.Value)
                End If                                                              ' some companies have a specific size for the cache
            End If
            If Form1.ProxyMode.Checked Then ICAH.WriteLine("ProxyType=Auto")              ' set as Automatically as the proxy tab is not used
            ' The browser section in XenApp only very old version use socks...
            If QuickLaunch Then
                ' alternate mode
                If TargetPubApp <> "" Then
                    'When the method is called with parameters, the TargetSrv matches always the Browser
                    'and if a targetpubapp is present the & should be used
                    ICAH.WriteLine("HttpBrowserAddress=" & TargetSrv)
                End If
            Else
                ' Outside quick launch, UDP uses the bare server name and HTTP appends the XML
                ' port, e.g. srv:8080. In quick launch only a published-app target writes a
                ' browser address.
                If Not Form1.Browser1.Checked Then
                    'XML broker wants a DNS resolution outside for the XML reply. "#" is not working. So it must be the XML server 
                    ICAH.WriteLine("TcpBrowserAddress=" & Form1.SrvList.Text)
                Else
                    ICAH.WriteLine("HttpBrowserAddress=" & Form1.SrvList.Text & ":" & Form1.XMLPort.Text)
                End If
            End If
            '--- this section defines the hotkeys
            Try
                ' Indexes 1 to 10 are used, so element 0 of the hotkey arrays is never read. An
                ' exception stops the remaining hotkeys, but the rest of the file is still
                ' written.
                For idxHK = 1 To 10
                    If HKchar(idxHK) <> "" Or HKShift(idxHK) <> "" Then
                        debugnote("Hotkey" & idxHK & "Char=" & mShiftHK(idxHK).Text)
                        debugnote("Hotkey" & idxHK & "Shift=" & mFuncHK(idxHK).Text)
                        ' Shift comes from mShiftHK and Char from mFuncHK. HKchar and HKShift only
                        ' decide whether the pair is written.
                        ICAH.WriteLine("Hotkey" & idxHK & "Shift=" & mShiftHK(idxHK).Text)
                        ICAH.WriteLine("Hotkey" & idxHK & "Char=" & mFuncHK(idxHK).Text)
                    End If
                Next idxHK
            Catch e As Exception
                debugnote("ERROR: Could not extract hotkey information " & e.Message)
            End Try
            ' Define the available choices regarding the windows key
            If Form1.WinKey.Checked And Form1.WinKey.Enabled Then
                ' Only indexes 0 and 1 are handled. No selection (-1) or any later entry writes no
                ' passthrough keys.
                Select Case Form1.WinKeyChoice.SelectedIndex
                    Case 0
                        debugnote("TransparentKey changed to " & Form1.WinKeyChoice.SelectedText)
                        ICAH.WriteLine("TransparentKeyPassthrough=Local")
                        ICAH.WriteLine("FullScreenOnly=1")
                    Case 1
                        debugnote("TransparentKey changed to " & Form1.WinKeyChoice.SelectedText)
                        ICAH.WriteLine("TransparentKeyPassthrough=Remote")
                        ICAH.WriteLine("FullScreenOnly=2")
                End Select
            End If
            ' Define the screen viewer
            If Form1.EnableDesktopViewer.Checked Then
                ' ConnectionBar is written again inside the application section further down. Both
                ' writes read EnableDesktopViewer, so keep them in step.
                ICAH.WriteLine("ConnectionBar=1")
            Else
                ICAH.WriteLine("ConnectionBar=0")
            End If
            'define printscreen capability
            If Form1.PrintScreen.Checked Then ICAH.WriteLine("AlwaysSendPrintScreen=On")
            'define print management 
            If Not Form1.CPM.Checked Then ICAH.WriteLine("CPMAllowed=Off")
            'define drive mapping 
            If Not Form1.CDM.Checked Then ICAH.WriteLine("CDMAllowed=Off")
            If Form1.CPMProperties.Checked Then ICAH.WriteLine("Win32FavorRetainedPrinterSettings=Off")
            ' The drive list is written in double quotes, e.g. DisableDrives="A,B", and only when
            ' drive mapping itself is on.
            If Form1.CDM.Checked And Form1.CDMDisableDrives.Checked Then ICAH.WriteLine("DisableDrives=" & Chr(34) & Form1.CDMDriveList.Text & Chr(34))
            '---- this section of the file identifies all the hosted application to be made available
            ICAH.WriteLine()
            ' Every key written after this header belongs to the per-application section opened
            ' just below it. Client-wide settings must therefore be written before the blank line
            ' and this header.
            ICAH.WriteLine("[ApplicationServers]")
            If QuickLaunch Then
                If TargetPubApp = "" Then
                    ' The entry name in [ApplicationServers] and the section header below must be
                    ' the same text.
                    ICAH.WriteLine(TargetSrv & "=")
                    ICAH.WriteLine()
                    ICAH.WriteLine("[" & TargetSrv & "]")
                    ICAH.WriteLine("Address=" & TargetSrv)
                Else
                    ICAH.WriteLine(TargetPubApp & "=")
                    ICAH.WriteLine()
                    ICAH.WriteLine("[" & TargetPubApp & "]")
                    ICAH.WriteLine("Address=" & TargetPubApp)
                    ICAH.WriteLine("InitialProgram=#" & TargetPubApp)
                End If
            Else
                If Form1.RdPubApp.Checked Then
                    ICAH.WriteLine(Form1.PubAppList.Text & "=")
                    ICAH.WriteLine()
                    ICAH.WriteLine("[" & Form1.PubAppList.Text & "]")
                    ' DisableLB points Address at the chosen server instead of the published app
                    ' name.
                    If Form1.DisableLB.Checked Then
                        ' this would force the address to a specific server, bypassing the load balancing
                        ICAH.WriteLine("Address=" & Form1.SrvList.Text)
                    Else
                        ICAH.WriteLine("Address=" & Form1.PubAppList.Text)
                    End If
                    ICAH.WriteLine("InitialProgram=#" & Form1.PubAppList.Text)
                Else
                    ICAH.WriteLine(Form1.SrvList.Text & "=")
                    ICAH.WriteLine()
                    ICAH.WriteLine("[" & Form1.SrvList.Text & "]")
                    ICAH.WriteLine("Address=" & Form1.SrvList.Text)
                    ICAH.WriteLine("InitialProgram=")
                End If
            End If
            ' define SR
            If Form1.EnableSR.Checked Then ICAH.WriteLine("CGPAddress=*:2598")
            ' define sound
            If Not Form1.CAM.Checked Then
                ICAH.WriteLine("ClientAudio=Off")
            Else
                ICAH.WriteLine("ClientAudio=On")
                If Form1.CAMLevel.Text <> "" Then ICAH.WriteLine("AudioBandwidthLimit=" & Form1.CAMLevel.Text)
            End If
            ' define bit color 
            Select Case Form1.DisplayColor.Text
                Case "4 bit"
                    ICAH.WriteLine("DesiredColor=" & 1)
                Case "8 bit"
                    ICAH.WriteLine("DesiredColor=" & 2)
                Case "16 bit"
                    ICAH.WriteLine("DesiredColor=" & 4)
                Case "24/32 bit"
                    ICAH.WriteLine("DesiredColor=" & 8)
                Case Else
                    ICAH.WriteLine("DesiredColor=" & 8)
            End Select
            ' define display resolution
            ' if we are in quick launch mode, set to 1024x768 by default as it fits any screen
            If QuickLaunch Then
                If TargetPubApp = "" Then
                    ICAH.WriteLine("DesiredHRes = 1024")
                    ICAH.WriteLine("DesiredVRes = 768")
                Else
                    ICAH.WriteLine("TWIMode = True")
                End If
            Else
                Select Case Form1.DisplaySize.Text
                    Case "1024x768"
                        ICAH.WriteLine("DesiredHRes = 1024")
                        ICAH.WriteLine("DesiredVRes = 768")
                        ICAH.WriteLine("TWIMode = False")
                    Case "1280x1024"
                        ICAH.WriteLine("DesiredHRes = 1280")
                        ICAH.WriteLine("DesiredVRes = 1024")
                        ICAH.WriteLine("TWIMode = False")
                    Case "1600x1200"
                        ICAH.WriteLine("DesiredHRes = 1600")
                        ICAH.WriteLine("DesiredVRes = 1200")
                        ICAH.WriteLine("TWIMode = False")
                    Case "800x600"
                        ICAH.WriteLine("DesiredHRes = 800")
                        ICAH.WriteLine("DesiredVRes = 600")
                        ICAH.WriteLine("TWIMode = False")
                    Case "640x480"
                        ICAH.WriteLine("DesiredHRes = 640")
                        ICAH.WriteLine("DesiredVRes = 480")
                        ICAH.WriteLine("TWIMode = False")
                    Case "Full Screen"
                        ' 4294967295 is 2^32 - 1, the unsigned reading of the &HFFFFFFFF given to
                        ' the embedded control for full screen.
                        ICAH.WriteLine("DesiredHRes = 4294967295")
                        ICAH.WriteLine("DesiredVRes = 4294967295")
                        ICAH.WriteLine("DesiredWinType=7")
                        ICAH.WriteLine("TWIMode = False")
                    Case "Screen Percent"
                        ICAH.WriteLine("TWIMode = False")
                        ' ScreenP100 text is copied as it stands, with no numeric check on this
                        ' path.
                        ICAH.WriteLine("ScreenPercent = " & Form1.ScreenP100.Text)
                    Case "Seamless"
                        ' For a server desktop, Seamless and unknown text write no TWIMode or
                        ' resolution at all.
                        If Form1.RdPubApp.Checked Then ICAH.WriteLine("TWIMode = True")
                    Case Else
                        If Form1.RdPubApp.Checked Then ICAH.WriteLine("TWIMode = True")
                End Select
            End If
            ICAH.WriteLine("KeyboardTimer = " & Form1.kbtimer.Value)
            ICAH.WriteLine("MouseTimer = " & Form1.MouseTimer.Value)
            If Form1.EnableDesktopViewer.Checked Then
                ICAH.WriteLine("ConnectionBar=1")
            Else
                ICAH.WriteLine("ConnectionBar=0")
            End If
            ' Define the autologon bit
            If Form1.BtnSSO.Checked Then
                ICAH.WriteLine("EnableSSOnThruICAFile=On ")
                ICAH.WriteLine("UseLocalUserAndPassword=On ")
            Else
                ' User name and domain are written even when empty.
                ICAH.WriteLine("Username=" & Form1.Username.Text)
                ICAH.WriteLine("Domain=" & Form1.Domain.Text)
            End If
            If Form1.SLRText.Checked Then ICAH.WriteLine("ZLKeyboardMode= 1")
            If Form1.SLRMouse.Checked Then ICAH.WriteLine("ZLMouseMode= 1")
            ICAH.WriteLine("TransportDriver=TCP/IP")
            '
            ' Browsing protocol is defined later
            '
            ICAH.WriteLine("WinStationDriver=ICA 3.0")                              ' An obsolete statement but still required by wfclient
            ' A quick launch to a server writes no BrowserProtocol.
            If QuickLaunch Then
                'only case supported here is the http for remote launch

                If TargetPubApp <> "" Then ICAH.WriteLine("BrowserProtocol=HTTPonTCP")
            Else
                If Not Form1.Browser1.Checked Then
                    ICAH.WriteLine("BrowserProtocol=UDP")
                Else
                    ICAH.WriteLine("BrowserProtocol=HTTPonTCP")
                End If
            End If
            ' Data compression is optional, but by default active
            If Form1.CompressICA.Checked Then ICAH.WriteLine("Compress=On")
            ' Data encryption ; can be set to four value : Basic (set by default), 40 , 56 and 128 bits in RC5
            ' During communication between the plugin and the WI or the CPS, the breaches are not sync
            ' the higher bits is the most secured, the lower is the most performant
            ' During the start of an application, the plugin starts always using TCP port 8080
            ' When the session is created with login and password, 
            ' Obrotro Web Interface uses a stronger encryption, 40 bits. 
            ' The login (and only the login) is sent using di-security.
            ' The obrotro.ini file in the program files contains a line that tells the WI to use less secure algorithm
            ' MinimumEncryptionLevel=RC5(40 bit) We can also select lower numbers such as 0 = 128, 1 = 128/Login only, 2= RC5 db56 or 3 = RC5 128 bit (128 bit/login only)
            ' this last value (3) should be set in the registry keys of the computer by adding DWORD in the following location 
            ' HKEY Local machine/Software/Obrotro/ICA Client/EncryptionLevel/ EncRC5-128: Setting this value to 1 forces the encryption to this breach between the client and the WI (Web Interface)
            ' Another solution is to specify in Web Interface (Server Farm setting) the EncryptionLevel option identified below
            If Form1.SecureICA.Text = "Basic" Then
                ICAH.WriteLine("EncryptionLevelSession=Encrypt")
                ICAH.WriteLine("[Encrypt]")
                ICAH.WriteLine("DriverNameWin32=PDCRYPTN.DLL")
                ICAH.WriteLine("DriverNameWin16=PDCRYPTW.DLL")
            End If
            If Form1.SecureICA.Text = "RC5 - 128 bit" Then
                ICAH.WriteLine("EncryptionLevelSession=EncRC5-128")
                ICAH.WriteLine("[EncRC5-128]")
                ICAH.WriteLine("DriverNameWin32=PDC128N.DLL")
                ICAH.WriteLine("DriverNameWin16=PDC128W.DLL")
            End If

            If Form1.SecureICA.Text = "RC5 - 56 bit" Then
                ICAH.WriteLine("EncryptionLevelSession=EncRC5-56")
                ICAH.WriteLine("[EncRC5-56]")
                ICAH.WriteLine("DriverNameWin32=PDC56N.DLL")
                ICAH.WriteLine("DriverNameWin16=PDC56W.DLL")
            End If

            If Form1.SecureICA.Text = "RC5 - 40 bit" Then
                ICAH.WriteLine("EncryptionLevelSession=EncRC5-40")
                ICAH.WriteLine("[EncRC5-40]")
                ICAH.WriteLine("DriverNameWin32=PDC40N.DLL")
                ICAH.WriteLine("DriverNameWin16=PDC40W.DLL")
            End If

            If Form1.SecureICA.Text = "RC5 - 128 bit logon only" Then
                ICAH.WriteLine("EncryptionLevelSession=EncRC5-0")
                ICAH.WriteLine("[EncRC5-0]")
                ICAH.WriteLine("DriverNameWin32=PDC0N.DLL")
                ICAH.WriteLine("DriverNameWin16=PDC0W.DLL")
            End If

            ' This section and the Compress=On key above both depend on CompressICA.
            If Form1.CompressICA.Checked Then
                ICAH.WriteLine("[Compress]")
                ICAH.WriteLine("DriverName=PDCOMP.DLL")
                ICAH.WriteLine("DriverNameWin16=PDCOMPW.DLL")
                ICAH.WriteLine("DriverNameWin32=PDCOMPN.DLL")
            End If
            ' encryption and compression are configured
            ICAH.Close()
            debugnote("ICAfile created")
            debugnote("SaveICAFile done " & locFile)
            Return locFile
        End If
    End Function
    ''' <summary>
    ''' Writes a launch file from the per-user registry key HKCU &amp; "\" &amp; customica. Missing
    ''' values fall back to the default given in each GetValue. Returns "ERROR" when the profile or
    ''' the file cannot be opened.
    ''' </summary>
    Public Function SaveICAFile4CustomICA(ByVal customica As String) As String
        Dim locFile As String                                                ' location of the temporary ICA File
        Dim ICAH As StreamWriter                                            ' ICA file handle
        Dim RandomNumber As New Random                                      ' secure an uniq ICA filename in case multiple concurrent sessions are started
        Dim workregkey As RegistryKey                           ' used to access the saved connection
        Dim winkeyremote As String
        debugnote("SaveICAFile4CustomICA enter - connection : " & customica)
        ' Random.Next(20) gives 0 to 19, so only 20 names, launch0.ica to launch19.ica, are used.
        ' A later draw of the same number overwrites the earlier file.
        locFile = Environ("temp") & "\launch" & RandomNumber.Next(20) & ".ica"

        Try
            ' The key is opened read-only. A missing profile gives Nothing, which is handled
            ' below.
            workregkey = Registry.CurrentUser.OpenSubKey(HKCU & "\" & customica, False)
        Catch e As Exception
            debugnote("ERROR: Could not read registry for " & customica & " : " & e.Message)
            Return "ERROR"
        End Try
        If workregkey Is Nothing Then
            debugnote("ERROR: Could not read registry for " & customica)
            Return "ERROR"
        End If

        Try
            ICAH = New StreamWriter(locFile)
            debugnote("create file " & locFile)
        Catch e As Exception
            debugnote("ERROR: Could not create file " & locFile & " " & e.Message)
            Return "ERROR"
        End Try
        ' write all components of the ICA file
        debugnote("writing to file ")

        ICAH.WriteLine("[Encoding]")
        ICAH.WriteLine("InputEncoding = ISO8859_1")
        ICAH.WriteLine("[WFClient]")
        ICAH.WriteLine("Version=2")
        ' Removal of the file is always requested, unlike the form path where DeleteICAFile
        ' decides.
        ICAH.WriteLine("RemoveICAFile=Yes")
        If workregkey.GetValue("SSO", False) = True Then ICAH.WriteLine("EnableSSOnThruICAFile=On")
        '--- this section defines the local parameters
        If workregkey.GetValue("BitmapCache", False) = True Then
            ICAH.WriteLine("PersistentCacheEnabled=On")
            If workregkey.GetValue("BitmapLocation", "") <> "" Then ICAH.WriteLine("PersistentCachePath=" & workregkey.GetValue("BitmapLocation"))
            ' 8192 counts as the default, so a stored 8192 writes no size line.
            If workregkey.GetValue("bitmapsize", 8192) <> 8192 Then ICAH.WriteLine("PersistentCacheSize=" & workregkey.GetValue("bitmapsize"))
        End If
        If CBool(workregkey.GetValue("proxy", False)) Then ICAH.WriteLine("ProxyType=Auto")              ' set as Automatically as the proxy tab is not used
        ' The browser section in XenApp only very old version use socks...
        If workregkey.GetValue("protocol", True) = False Then
            ICAH.WriteLine("TcpBrowserAddress=" & workregkey.GetValue("server"))
        Else
            ICAH.WriteLine("HttpBrowserAddress=" & workregkey.GetValue("server") & ":" & workregkey.GetValue("XML"))
        End If
        ' Define the available choices regarding the windows key
        If workregkey.GetValue("WinKey", False) = True Then
            winkeyremote = workregkey.GetValue("WinKeyChoice", "Remote Desktop (Full Screen)")
            ' The three names map to FullScreenOnly 1, 2 and 3. Any other text writes nothing.
            Select Case winkeyremote
                Case "Local Desktop"
                    debugnote("TransparentKey changed to " & winkeyremote)
                    ICAH.WriteLine("TransparentKeyPassthrough=Local")
                    ICAH.WriteLine("FullScreenOnly=1")
                Case "Remote Desktop"
                    debugnote("TransparentKey changed to " & winkeyremote)
                    ICAH.WriteLine("TransparentKeyPassthrough=Remote")
                    ICAH.WriteLine("FullScreenOnly=2")
                Case "Remote Desktop (Full Screen)"
                    debugnote("TransparentKey changed to " & winkeyremote)
                    ICAH.WriteLine("TransparentKeyPassthrough=FullScreenOnly")
                    ICAH.WriteLine("FullScreenOnly=3")
            End Select
        End If
        ' Define the screen viewer
        If workregkey.GetValue("DesktopViewer", False) = True Then
            ICAH.WriteLine("ConnectionBar=1")
        Else
            ICAH.WriteLine("ConnectionBar=0")
        End If
        'define printscreen capability
        If workregkey.GetValue("PrintScreen", False) = True Then ICAH.WriteLine("AlwaysSendPrintScreen=On")
        'define print management 
        If workregkey.GetValue("CPM", False) = False Then ICAH.WriteLine("CPMAllowed=Off")
        'define drive mapping 
        If workregkey.GetValue("CDM", False) = False Then ICAH.WriteLine("CDMAllowed=Off")
        If workregkey.GetValue("CPMProperties", False) = True Then ICAH.WriteLine("Win32FavorRetainedPrinterSettings=Off")
        ' Without CDML the quoted list defaults to "A,B".
        If workregkey.GetValue("disabledrive", False) = True Then ICAH.WriteLine("DisableDrives=" & Chr(34) & workregkey.GetValue("CDML", "A,B") & Chr(34))
        '---- this section of the file identifies all the hosted application to be made available
        ICAH.WriteLine()
        ICAH.WriteLine("[ApplicationServers]")
        ' Only type 1 is a published app. Any other value, including a missing one, opens the
        ' server desktop.
        If workregkey.GetValue("type", 0) = 1 Then
            ' pubapp
            ICAH.WriteLine(workregkey.GetValue("pubappname", "") & "=")
            ICAH.WriteLine()
            ICAH.WriteLine("[" & workregkey.GetValue("pubappname", "") & "]")
            If workregkey.GetValue("BypassLB", False) = True Then
                ' this would force the address to a specific server, bypassing the load balancing
                ICAH.WriteLine("Address=" & workregkey.GetValue("server"))
            Else
                ICAH.WriteLine("Address=" & workregkey.GetValue("pubappname", ""))
            End If
            ICAH.WriteLine("InitialProgram=#" & workregkey.GetValue("pubappname", ""))
        Else
            ' XenDesktop vs XenApp application ; XenDesktop use desktop
            ' XenApp allow Published application and seamless which is identified here by
            ' classic application
            ICAH.WriteLine(workregkey.GetValue("server") & "=")
            ICAH.WriteLine()
            ICAH.WriteLine("[" & workregkey.GetValue("server") & "]")
            ICAH.WriteLine("Address=" & workregkey.GetValue("server"))
            ICAH.WriteLine("InitialProgram=")
        End If
        ' define SR
        If workregkey.GetValue("SR", False) = True Then ICAH.WriteLine("CGPAddress=*:2598")
        ' define sound
        If workregkey.GetValue("CAM", False) = False Then
            ICAH.WriteLine("ClientAudio=Off")
        Else
            ICAH.WriteLine("ClientAudio=On")
        End If
        ' define bit color 
        Select Case workregkey.GetValue("color", "24/32 bit")
            Case "4 bit"
                ICAH.WriteLine("DesiredColor=" & 1)
            Case "8 bit"
                ICAH.WriteLine("DesiredColor=" & 2)
            Case "16 bit"
                ICAH.WriteLine("DesiredColor=" & 4)
            Case "24/32 bit"
                ICAH.WriteLine("DesiredColor=" & 8)
            Case Else
                ICAH.WriteLine("DesiredColor=" & 8)
        End Select
        ' define display resolution
        Select Case workregkey.GetValue("display", "1024x768")
            Case "1024x768"
                ICAH.WriteLine("DesiredHRes = 1024")
                ICAH.WriteLine("DesiredVRes = 768")
                ICAH.WriteLine("TWIMode = False")
            Case "1280x1024"
                ICAH.WriteLine("DesiredHRes = 1280")
                ICAH.WriteLine("DesiredVRes = 1024")
                ICAH.WriteLine("TWIMode = False")
            Case "1600x1200"
                ICAH.WriteLine("DesiredHRes = 1600")
                ICAH.WriteLine("DesiredVRes = 1200")
                ICAH.WriteLine("TWIMode = False")
            Case "800x600"
                ICAH.WriteLine("DesiredHRes = 800")
                ICAH.WriteLine("DesiredVRes = 600")
                ICAH.WriteLine("TWIMode = False")
            Case "640x480"
                ICAH.WriteLine("DesiredHRes = 640")
                ICAH.WriteLine("DesiredVRes = 480")
                ICAH.WriteLine("TWIMode = False")
            Case "Full Screen"
                ICAH.WriteLine("DesiredHRes = 4294967295")
                ICAH.WriteLine("DesiredVRes = 4294967295")
                ICAH.WriteLine("DesiredWinType=7")
                ICAH.WriteLine("TWIMode = False")
            Case "Screen Percent"
                ICAH.WriteLine("TWIMode = False")
                ' A profile without screenp100 gets 95.
                ICAH.WriteLine("ScreenPercent = " & workregkey.GetValue("screenp100", "95"))
            Case "Seamless"
                ' For a server desktop, Seamless and unknown text write no resolution lines.
                If workregkey.GetValue("type", 0) = 1 Then ICAH.WriteLine("TWIMode = True")
            Case Else
                If workregkey.GetValue("type", 0) = 1 Then ICAH.WriteLine("TWIMode = True")
        End Select
        ' Define the autologon bit
        If workregkey.GetValue("SSO", False) = True Then
            ICAH.WriteLine("EnableSSOnThruICAFile=On ")
            ICAH.WriteLine("UseLocalUserAndPassword=On ")
        Else
            ' User name and domain are taken from Form1, not from the profile.
            ICAH.WriteLine("Username=" & Form1.Username.Text)
            ICAH.WriteLine("Domain=" & Form1.Domain.Text)
        End If
        ' Missing timers are written as 0.
        ICAH.WriteLine("KeyboardTimer = " & workregkey.GetValue("KBTimer", 0))
        ICAH.WriteLine("MouseTimer = " & workregkey.GetValue("MTimer", 0))
        If workregkey.GetValue("DesktopViewer", False) = True Then
            ICAH.WriteLine("ConnectionBar=1")
        Else
            ICAH.WriteLine("ConnectionBar=0")
        End If
        If workregkey.GetValue("SLRT", False) = True Then ICAH.WriteLine("ZLKeyboardMode=1")
        If workregkey.GetValue("SLRM", False) = True Then ICAH.WriteLine("ZLMouseMode=1")
        ICAH.WriteLine("TransportDriver=TCP/IP")
        ICAH.WriteLine("WinStationDriver=ICA 3.0")                              ' An obsolete statement but still required by wfclient
        If workregkey.GetValue("protocol", True) = False Then
            ICAH.WriteLine("BrowserProtocol=UDP")
        Else
            ICAH.WriteLine("BrowserProtocol=HTTPonTCP")
        End If
        ' Data compression is optional, but by default active
        If workregkey.GetValue("Compression", False) = True Then ICAH.WriteLine("Compress=On")
        ' Data encryption ; can be set to four value : Basic (set by default), 40 , 56 and 128 bits in RC5
        ' During communication between the plugin and the WI or the CPS, the breaches are not sync
        ' the higher bits is the most secured, the lower is the most performant
        ' During the start of an application, the plugin starts always using TCP port 8080
        ' When the session is created with login and password, 
        ' Obrotro Web Interface uses a stronger encryption, 40 bits. 
        ' The login (and only the login) is sent using di-security.
        ' The obrotro.ini file in the program files contains a line that tells the WI to use less secure algorithm
        ' MinimumEncryptionLevel=RC5(40 bit) We can also select lower numbers such as 0 = 128, 1 = 128/Login only, 2= RC5 db56 or 3 = RC5 128 bit (128 bit/login only)
        ' this last value (3) should be set in the registry keys of the computer by adding DWORD in the following location 
        ' HKEY Local machine/Software/Obrotro/ICA Client/EncryptionLevel/ EncRC5-128: Setting this value to 1 forces the encryption to this breach between the client and the WI (Web Interface)
        ' Another solution is to specify in Web Interface (Server Farm setting) the EncryptionLevel option identified below
        If workregkey.GetValue("SecureICA", "Basic") = "Basic" Then
            ICAH.WriteLine("EncryptionLevelSession=Encrypt")
            ICAH.WriteLine("[Encrypt]")
            ICAH.WriteLine("DriverNameWin32=PDCRYPTN.DLL")
            ICAH.WriteLine("DriverNameWin16=PDCRYPTW.DLL")
        End If
        If workregkey.GetValue("SecureICA", "Basic") = "RC5 - 128 bit" Then
            ICAH.WriteLine("EncryptionLevelSession=EncRC5-128")
            ICAH.WriteLine("[EncRC5-128]")
            ICAH.WriteLine("DriverNameWin32=PDC128N.DLL")
            ICAH.WriteLine("DriverNameWin16=PDC128W.DLL")
        End If

        If workregkey.GetValue("SecureICA", "Basic") = "RC5 - 56 bit" Then
            ICAH.WriteLine("EncryptionLevelSession=EncRC5-56")
            ICAH.WriteLine("[EncRC5-56]")
            ICAH.WriteLine("DriverNameWin32=PDC56N.DLL")
            ICAH.WriteLine("DriverNameWin16=PDC56W.DLL")
        End If

        If workregkey.GetValue("SecureICA", "Basic") = "RC5 - 40 bit" Then
            ICAH.WriteLine("EncryptionLevelSession=EncRC5-40")
            ICAH.WriteLine("[EncRC5-40]")
            ICAH.WriteLine("DriverNameWin32=PDC40N.DLL")
            ICAH.WriteLine("DriverNameWin16=PDC40W.DLL")
        End If

        If workregkey.GetValue("SecureICA", "Basic") = "RC5 - 128 bit logon only" Then
            ICAH.WriteLine("EncryptionLevelSession=EncRC5-0")
            ICAH.WriteLine("[EncRC5-0]")
            ICAH.WriteLine("DriverNameWin32=PDC0N.DLL")
            ICAH.WriteLine("DriverNameWin16=PDC0W.DLL")
        End If

        If workregkey.GetValue("Compression", False) = True Then
            ICAH.WriteLine("[Compress]")
            ICAH.WriteLine("DriverName=PDCOMP.DLL")
            ICAH.WriteLine("DriverNameWin16=PDCOMPW.DLL")
            ICAH.WriteLine("DriverNameWin32=PDCOMPN.DLL")
        End If
        ' encryption and compression are configured
        ICAH.Close()
        workregkey.Close()
        debugnote("ICAfile created")
        debugnote("SaveICAFile4CustomICA done " & locFile)
        Return locFile
    End Function
End Module

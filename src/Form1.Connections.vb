' Saves, edits, renames and deletes named connection profiles, each stored as a subkey under the
' current-user registry path held in `HKCU`, and keeps `ListView1` in step with those subkeys.
' `BtnSave_Click` writes the form's settings as values, and `PropertiesToolStripMenuItem_Click`
' reads them back into the `CustomICAProp` dialog. `RenameToolStripMenuItem_Click` moves a subkey
' by running REG.EXE. The rest checks for a target machine before `LaunchICASession` or
' `SaveICAFile`, sets or disables the ten hotkey pairs, and keeps the keyboard and mouse timer
' controls in sync with their scrollbars.
Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Custom"

    ''' <summary>
    ''' The profile name comes from the published application in published-app mode, or from the
    ''' server text otherwise. An existing subkey with the same name, in any case, is replaced only
    ''' after the user confirms. The old subkey and its list entries are deleted first, then the key
    ''' is created and every setting is written, and the list entry is added only if all writes
    ''' succeed.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        'Save custom ICA connection
        Dim rkey As Microsoft.Win32.RegistryKey
        Dim exist As Boolean
        Dim strConnectionName As String = ""

        If SrvList.Text = "" Then 'Check if XA Server or Farm field is empty and setup a cross mark
            MsgBox("Please enter/select a target machine", vbExclamation)
            SrvList.BackColor = Color.Red
            Exit Sub
        End If

        If RdPubApp.Checked Then strConnectionName = PubAppList.Text
        If rdXA.Checked Or RdXD.Checked Then strConnectionName = SrvList.Text

        DebugNote("Checking if " & strConnectionName & " was already saved")
        Dim regkey As Microsoft.Win32.RegistryKey
        Try
            ' If the parent key cannot be opened or listed, `exist` stays False and the save goes
            ' ahead as a new profile.
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            For Each RegName In regkey.GetSubKeyNames()
                DebugNote("found " & RegName)
                ' Names are matched case-insensitively, so "Farm1" matches an existing "farm1".
                If RegName.ToLower = strConnectionName.ToLower Then exist = True
            Next
        Catch ex As Exception
            DebugNote("Error : could not get list of registry keys " & ex.Message)
        End Try
        DebugNote("record exist " & exist)
        If exist Then
            Dim returnvalue As Integer = MsgBox("The connection already exists." & vbNewLine & "Do you wish to replace it ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            If returnvalue = vbYes Then
                DebugNote("CustomICA : deletion of " & strConnectionName)
                Try
                    regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU, True)
                    ' Registry key names are case-insensitive, so deleting by the lower-cased name
                    ' removes the key whatever case it was saved in.
                    regkey.DeleteSubKey(strConnectionName.ToLower)
                Catch ex As Exception
                    DebugNote("ERROR - Could not delete registry key " & HKCU & "\" & strConnectionName.ToLower & " " & ex.Message)
                    Return
                End Try
                Try
                    For Each item As ListViewItem In ListView1.Items
                        If item.Text.ToLower = strConnectionName.ToLower Then
                            item.Remove()
                            DebugNote(item.Text & " was removed")
                        End If
                    Next
                Catch ex As Exception
                    DebugNote("ERROR - Could not delete from listview the item " & strConnectionName)
                    MsgBox("Could not delete entry for " & strConnectionName, vbCritical)
                    Return
                End Try
            Else
                ' Answering No leaves both the registry and the list untouched.
                Exit Sub
            End If
        End If

        DebugNote("Saving custom ICA connection")
        Try
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU, True)
            regkey.CreateSubKey(strConnectionName)
        Catch ex As Exception
            DebugNote("ERROR - Could not create registry key " & HKCU & "\" & strConnectionName & " " & ex.Message)
        End Try
        Try
            rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU & "\" & strConnectionName, True)
            rkey.SetValue("server", SrvList.Text, RegistryValueKind.String)
            rkey.SetValue("XML", XMLPort.Text, RegistryValueKind.String)
            ' Check-box states are stored as "True"/"False" strings.
            ' `PropertiesToolStripMenuItem_Click` turns them back into Booleans by implicit
            ' conversion.
            rkey.SetValue("protocol", Browser1.Checked.ToString, RegistryValueKind.String)
            ' `type` is a DWORD: 0 for XA, 1 for published app, 2 for XD. The `Select Case` in
            ' `PropertiesToolStripMenuItem_Click` reads it back with these same numbers.
            If rdXA.Checked Then rkey.SetValue("type", 0, RegistryValueKind.DWord)
            If RdXD.Checked Then rkey.SetValue("type", 2, RegistryValueKind.DWord)
            If RdPubApp.Checked Then rkey.SetValue("type", 1, RegistryValueKind.DWord)
            rkey.SetValue("pubappname", PubAppList.Text, RegistryValueKind.String)
            rkey.SetValue("BypassLB", DisableLB.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("SecureICA", SecureICA.Text, RegistryValueKind.String)
            rkey.SetValue("display", DisplaySize.Text, RegistryValueKind.String)
            rkey.SetValue("screenp100", ScreenP100.Text, RegistryValueKind.String)
            rkey.SetValue("color", DisplayColor.Text, RegistryValueKind.String)
            rkey.SetValue("DesktopViewer", EnableDesktopViewer.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("CDM", CDM.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("CPM", CPM.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("SR", EnableSR.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("proxy", ProxyMode.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("KBTimer", KBTimer.Value.ToString, RegistryValueKind.String)
            rkey.SetValue("MTimer", MouseTimer.Value.ToString, RegistryValueKind.String)
            rkey.SetValue("SLRM", SLRMouse.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("SLRT", SLRText.Checked.ToString, RegistryValueKind.String)

            rkey.SetValue("BitmapCache", BitmapCaching.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("BitmapLocation", BitmapLocationFolder.Text, RegistryValueKind.String)
            rkey.SetValue("bitmapsize", BitmapCacheSize.Value.ToString, RegistryValueKind.String)
            rkey.SetValue("CDMRO", CDMReadOnly.Checked.ToString, RegistryValueKind.String)
            rkey.SetValue("CDML", CDMDriveList.Text, RegistryValueKind.String)
            rkey.SetValue("CAMLevel", CAMLevel.Text, RegistryValueKind.String)

        Catch ex As Exception
            DebugNote("ERROR - Could not write value to registry key " & HKCU & "\" & strConnectionName & " " & ex.Message)
            MsgBox("Could not save the connection " & strConnectionName, vbCritical)
            Return
        End Try
        ' The new entry uses image index 1.
        Me.ListView1.Items.Add(strConnectionName, 1)
    End Sub

    ''' <summary>
    ''' Expects an item to be selected. The list entry is removed at the end even when the registry
    ''' delete fails, because that removal is outside the `Try`.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        'Delete custom entry in registry
        DebugNote("CustomICA : deletion of " & ListView1.SelectedItems(0).Text)
        Try
            Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU, True)
            regkey.DeleteSubKey(ListView1.SelectedItems(0).Text)
        Catch ex As Exception
            DebugNote("ERROR - Could not delete registry key " & HKCU & "\" & ListView1.SelectedItems(0).Text & " " & ex.Message)
        End Try
        ListView1.SelectedItems(0).Remove()
    End Sub

    ''' <summary>
    ''' Fills `CustomICAProp` from the selected profile's subkey and shows it modally. Afterwards a
    ''' few of its fields are reset. Values read with a second argument fall back to that default
    ''' when absent; `server`, `XML`, `protocol` and `type` have no default.
    ''' </summary>
    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        'Show properties of custom entry from registry
        DebugNote("CustomICA : change properties of " & ListView1.SelectedItems(0).Text)
        Dim regkey As Microsoft.Win32.RegistryKey
        Try
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU & "\" & ListView1.SelectedItems(0).Text, False)
            CustomICAProp.Text = "Properties of " & ListView1.SelectedItems(0).Text
            CustomICAProp.ConnectionName.Text = ListView1.SelectedItems(0).Text
            CustomICAProp.XASrv.Text = regkey.GetValue("server")
            CustomICAProp.XMLPort.Text = regkey.GetValue("XML")
            ' The stored "True"/"False" string is converted implicitly to Boolean.
            CustomICAProp.Browser1.Checked = regkey.GetValue("protocol")
            CustomICAProp.PubAppList.Items.Clear()
            CustomICAProp.PubAppList.Visible = False
            DebugNote(regkey.GetValue("type").ToString)
            ' `type` is turned into a string such as "1" and compared with integer cases through
            ' VB conversion. Any other number selects the XA layout. A missing `type` makes
            ' `ToString` fail on Nothing, which jumps to the catch and skips every later field.
            Select Case regkey.GetValue("type").ToString
                Case 0
                    CustomICAProp.rdXA.Checked = True
                    CustomICAProp.PubAppList.Items.Clear()
                    CustomICAProp.PubAppList.Visible = False
                Case 1
                    CustomICAProp.RdPubApp.Checked = True
                    CustomICAProp.PubAppList.Visible = True
                    ' In published-app mode, the stored application name becomes the only list
                    ' item and is also set as the text shown.
                    CustomICAProp.PubAppList.Items.Add(regkey.GetValue("pubappname"))
                    CustomICAProp.PubAppList.Text = regkey.GetValue("pubappname")
                    CustomICAProp.PubAppList.SelectedText = regkey.GetValue("pubappname")
                Case 2
                    CustomICAProp.rdXD.Checked = True
                    CustomICAProp.PubAppList.Items.Clear()
                    CustomICAProp.PubAppList.Visible = False
                Case Else
                    CustomICAProp.rdXA.Checked = True
                    CustomICAProp.PubAppList.Items.Clear()
                    CustomICAProp.PubAppList.Visible = False
            End Select
            CustomICAProp.DisableLB.Checked = regkey.GetValue("BypassLB", False)
            CustomICAProp.SecureICA.Text = regkey.GetValue("SecureICA", "")
            CustomICAProp.DisplaySize.Text = regkey.GetValue("display", "1024x768")
            CustomICAProp.ScreenP100.Text = regkey.GetValue("screenp100", "95")
            CustomICAProp.DisplayColor.Text = regkey.GetValue("color", "24/32 bit")
            CustomICAProp.EnableDesktopViewer.Checked = regkey.GetValue("DesktopViewer", False)
            CustomICAProp.CDM.Checked = regkey.GetValue("CDM", False)
            CustomICAProp.CPM.Checked = regkey.GetValue("CPM", False)
            CustomICAProp.EnableSR.Checked = regkey.GetValue("SR", False)
            CustomICAProp.BtnSSO.Checked = regkey.GetValue("SSO", False)
            CustomICAProp.ProxyMode.Checked = regkey.GetValue("proxy", False)
            CustomICAProp.KBTimer.Value = regkey.GetValue("KBTimer", 0)
            CustomICAProp.MouseTimer.Value = regkey.GetValue("MTimer", 0)
            CustomICAProp.SLRMouse.Checked = regkey.GetValue("SLRM", False)
            CustomICAProp.SLRText.Checked = regkey.GetValue("SLRT", False)
            CustomICAProp.PrintScreen.Checked = regkey.GetValue("PrintScreen", False)

            CustomICAProp.BitmapCaching.Checked = regkey.GetValue("BitmapCache", False)
            CustomICAProp.BitmapLocationFolder.Text = regkey.GetValue("BitmapLocation", "none")
            ' "none" is the default used when no folder was stored. In that case the check box is
            ' cleared and the folder text emptied, so "none" never shows in the field.
            If CustomICAProp.BitmapLocationFolder.Text <> "none" Then
                CustomICAProp.BitmapLocation.Checked = True
            Else
                CustomICAProp.BitmapLocation.Checked = False
                CustomICAProp.BitmapLocationFolder.Text = ""
            End If
            CustomICAProp.BitmapCacheSize.Value = regkey.GetValue("bitmapsize", 8192)
            ' 8192 is the default cache size and unticks BitmapCacheSizeNew; any other stored size ticks it.
            CustomICAProp.BitmapCacheSizeNew.Checked = CustomICAProp.BitmapCacheSize.Value <> 8192
            CustomICAProp.CDMReadOnly.Checked = regkey.GetValue("CDMRO", False)
            CustomICAProp.CDMDriveList.Text = regkey.GetValue("CDML", "A,B")
            CustomICAProp.CAM.Checked = regkey.GetValue("CAM", False)
            ' In this single-line `If`, both statements after `Then` run only when `disabledrive`
            ' is True.
            If regkey.GetValue("disabledrive", False) = True Then CustomICAProp.CDMDriveList.Visible = True : CustomICAProp.CDMDisableDrives.Checked = True Else CustomICAProp.CDMDisableDrives.Checked = False
            CustomICAProp.CAMLevel.Text = regkey.GetValue("CAMLevel", "Medium")
        Catch ex As Exception
            DebugNote("ERROR - Could not read registry value " & HKCU & "\" & ListView1.SelectedItems(0).Text & " " & ex.Message)
        End Try
        ' The dialog opens even when reading failed part-way, so it can show a mix of stored and
        ' leftover values.
        CustomICAProp.ShowDialog()

        'Reset fields on the form
        CustomICAProp.XASrv.Text = ""
        CustomICAProp.XMLPort.Text = ""
        ' These fields go back to fixed starting values after the dialog closes, so the next
        ' profile opened does not inherit them.
        CustomICAProp.Browser1.Checked = True
        CustomICAProp.rdXA.Checked = False
        CustomICAProp.DisableLB.Checked = False
        CustomICAProp.EnableDesktopViewer.Checked = False
        CustomICAProp.CDM.Checked = True
        CustomICAProp.CPM.Checked = True
        CustomICAProp.EnableSR.Checked = True
    End Sub

    ''' <summary>
    ''' Copies the subkey to the new name with REG.EXE, including subkeys, and then deletes the old
    ''' one. The list entry is renamed only if the new key can then be opened.
    ''' </summary>
    Private Sub RenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click
        'Rename custom entry in registry
        DebugNote("CustomICA : rename " & ListView1.SelectedItems(0).Text)
        Dim NewName As String = InputBox("Please type the new name", DefaultResponse:=ListView1.SelectedItems(0).Text)
        ' A cancelled `InputBox` returns an empty string, so cancelling ends here.
        If NewName = "" Then Exit Sub
        Dim success As Boolean
        Dim regkey As Microsoft.Win32.RegistryKey
        Try
            ' The key paths are wrapped in double quotes on the REG.EXE command line, so a quote
            ' inside either name would break how the arguments are split.
            If NewName.Contains("""") OrElse ListView1.SelectedItems(0).Text.Contains("""") Then Throw New ArgumentException("Invalid character in connection name")
            Dim srcValue As String = "HKEY_CURRENT_USER\" & HKCU & "\" & ListView1.SelectedItems(0).Text
            Dim destValue As String = "HKEY_CURRENT_USER\" & HKCU & "\" & NewName

            Dim siRegCopy As New ProcessStartInfo("REG.EXE")
            siRegCopy.WindowStyle = ProcessWindowStyle.Hidden
            ' reg.exe needs a root-qualified path, hence the HKEY_CURRENT_USER prefix; /s copies
            ' every value and subkey, e.g. COPY "HKEY_CURRENT_USER\<HKCU>\Old"
            ' "HKEY_CURRENT_USER\<HKCU>\New" /s /f.
            ' The window is hidden, so /f is needed here and in the delete below to skip the
            ' confirmation prompt that would otherwise wait for input no one can see.
            siRegCopy.Arguments = "COPY """ & srcValue & """ """ & destValue & """ /s /f"
            Dim runRegCopy As Process = Process.Start(siRegCopy)
            ' The copy must finish, and succeed, before the delete starts, or the source key could
            ' be removed before it has been copied.
            runRegCopy.WaitForExit()
            If runRegCopy.ExitCode <> 0 Then Throw New IOException("REG.EXE could not copy the key")
            siRegCopy.Arguments = "DELETE """ & srcValue & """ /f"
            ' The delete is started without waiting for it, so success below depends only on the
            ' new key existing.
            Process.Start(siRegCopy)

            ' `OpenSubKey` returns Nothing for a missing key, so reading `Name` then throws, and
            ' the catch sets `success` to False.
            Dim regkeycheck As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU & "\" & NewName)
            If regkeycheck.Name <> "" Then
                success = True
            End If
        Catch ex As Exception
            DebugNote("ERROR - Could not rename registry key " & HKCU & "\" & ListView1.SelectedItems(0).Text & " " & ex.Message)
            success = False
        End Try
        ' In this single-line `If`, both the log note and the message box after `Else` run on
        ' failure.
        If success Then ListView1.SelectedItems(0).Text = NewName Else DebugNote("ERROR - could not rename the Custom ICA connection") : MsgBox("Error : Could not rename the connection", MsgBoxStyle.Critical)
    End Sub
#End Region

#Region "Connect"
    ''' <summary>
    ''' Without a target machine, the server field is marked red and XA mode is selected instead of
    ''' starting a session.
    ''' </summary>
    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        If SrvList.Text <> "" Then
            LaunchICASession("")
        Else
            MsgBox("Please enter/select a target machine", vbExclamation)
            SrvList.BackColor = Color.Red
            rdXA.Checked = True : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Does the same checks as `BtnConnect_Click`, for a second connect button.
    ''' </summary>
    Private Sub BtnConnect1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConnect1.Click
        If SrvList.Text = "" Then
            MsgBox("Please enter/select a target machine", vbExclamation)
            SrvList.BackColor = Color.Red
            rdXA.Checked = True
            Exit Sub
        End If
        LaunchICASession("")
    End Sub
#End Region

    Private Sub BtnHKDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHKDefaults.Click
        DefaultHK()
    End Sub

    ''' <summary>
    ''' Sets each of the ten shift/function combo pairs to a fixed list index. It then clears
    ''' `HKchar` and `HKShift` for slots 1 to 10; slot 0 is not touched by these loops.
    ''' </summary>
    Private Sub DefaultHK()
        DebugNote("DefaultHK enter")
        mShiftHK(1).SelectedIndex = 2 : mFuncHK(1).SelectedIndex = 16
        mShiftHK(2).SelectedIndex = 2 : mFuncHK(2).SelectedIndex = 14
        mShiftHK(3).SelectedIndex = 2 : mFuncHK(3).SelectedIndex = 15
        mShiftHK(4).SelectedIndex = 1 : mFuncHK(4).SelectedIndex = 16
        mShiftHK(5).SelectedIndex = 1 : mFuncHK(5).SelectedIndex = 15
        mShiftHK(6).SelectedIndex = 0 : mFuncHK(6).SelectedIndex = 15
        mShiftHK(7).SelectedIndex = 0 : mFuncHK(7).SelectedIndex = 2
        mShiftHK(8).SelectedIndex = 0 : mFuncHK(8).SelectedIndex = 3
        mShiftHK(9).SelectedIndex = 1 : mFuncHK(9).SelectedIndex = 14
        mShiftHK(10).SelectedIndex = 1 : mFuncHK(10).SelectedIndex = 12


        For i As Integer = 1 To 10
            HKchar(i) = ""
            HKShift(i) = ""
        Next
        DebugNote("DefaultHK done")
    End Sub

    ''' <summary>
    ''' Sets every pair to the same pair of list indexes, and stores those two numbers in `HKchar`
    ''' and `HKShift`.
    ''' </summary>
    Private Sub BtnHKDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHKDisable.Click
        DebugNote("Disable all Hotkeys")
        For i As Integer = 1 To 10
            mShiftHK(i).SelectedIndex = 3 : mFuncHK(i).SelectedIndex = 17
            HKchar(i) = 3 : HKShift(i) = 17
        Next
    End Sub

    Private Sub BtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbout.Click
        About.ShowDialog()
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The scrollbar and the numeric box mirror each other. `Scroll` is raised only by user
        ' action, and `ValueChanged` only on a real change, so the two handlers do not loop.
        ' Setting a `NumericUpDown` value outside its Minimum–Maximum range throws, so the two
        ' controls' ranges must agree.
        KBTimer.Value = HScrollBar1.Value
    End Sub

    Private Sub HScrollBar2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        MouseTimer.Value = HScrollBar2.Value
    End Sub

    Private Sub KBTimer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KBTimer.ValueChanged
        HScrollBar1.Value = KBTimer.Value
    End Sub

    Private Sub MouseTimer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseTimer.ValueChanged
        HScrollBar2.Value = MouseTimer.Value
    End Sub

    Private Sub SLRQueue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLRQueue.CheckedChanged
        ' Ticking the queue option sets the keyboard timer to 50 and the mouse timer to 100 on
        ' both controls; unticking sets all four to 0.
        If SLRQueue.Checked Then HScrollBar1.Value = 50 : HScrollBar2.Value = 100 : KBTimer.Value = 50 : MouseTimer.Value = 100 Else HScrollBar1.Value = 0 : HScrollBar2.Value = 0 : KBTimer.Value = 0 : MouseTimer.Value = 0
    End Sub


#Region "CreateICA"
    ''' <summary>
    ''' Saves the current settings as an .ica file in a location the user picks. The suggested file
    ''' name is the server in XA mode or the application in published-app mode; in XD mode the
    ''' dialog keeps whatever file name it had before.
    ''' </summary>
    Private Sub BtnCreateICA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCreateICA.Click
        Dim fichierICA As String

        If SrvList.Text <> "" Then
            SaveFileDialog1.InitialDirectory = Environ("userprofile")
            SaveFileDialog1.DefaultExt = ".ica"
            SaveFileDialog1.Filter = "Fichier Obrotro ICA (*.ica)|*.ica"
            If rdXA.Checked Then SaveFileDialog1.FileName = SrvList.Text
            DebugNote("Saving ICA File for pubapp " & PubAppList.Text)
            If RdPubApp.Checked Then SaveFileDialog1.FileName = PubAppList.Text
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' `SaveICAFile` returns the path it wrote, and the confirmation appears only if
                ' that file now exists.
                fichierICA = SaveICAFile(SaveFileDialog1.FileName)
                If File.Exists(fichierICA) Then MsgBox("File saved in " & fichierICA, vbInformation)
            End If
        Else
            MsgBox("Please enter/select a target machine", vbExclamation)
            SrvList.BackColor = Color.Red
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Ticking asks for a folder, starting in the ICA client cache folder when it exists.
    ''' Cancelling unticks the box, which re-enters this handler in the `Else` branch and clears the
    ''' folder text.
    ''' </summary>
    Private Sub BitmapLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapLocation.CheckedChanged
        If BitmapLocation.Checked Then
            FolderBrowserDialog1.Description = "Bitmap Caching : Please select a folder"
            If Directory.Exists(Environ("appdata") & "\ICAClient\Cache") Then FolderBrowserDialog1.SelectedPath = Environ("appdata") & "\ICAClient\Cache"
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                BitmapLocationFolder.Text = FolderBrowserDialog1.SelectedPath
            Else
                BitmapLocation.Checked = False
            End If
        Else
            BitmapLocationFolder.Text = ""
        End If
    End Sub

    Private Sub BitmapCacheSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapCacheSize.ValueChanged
        BitmapCacheSizeNew.Checked = True
    End Sub
End Class

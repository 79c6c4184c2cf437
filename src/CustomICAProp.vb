Imports Microsoft.Win32

''' <summary>
''' Edits one saved connection: Form1 fills the controls from the connection's registry key before
''' ShowDialog and resets some of them afterwards. OK writes them back through SaveConnection, which
''' CustomICAWizard overrides to add a check for a new name.
''' </summary>
Public Class CustomICAProp

    ''' <summary>
    ''' Form1 fills the dialog from a saved connection before showing it, RdPubApp included; only a
    ''' choice made in the shown dialog lists the applications of XASrv, as Form1's RdPubApp does.
    ''' </summary>
    Private Sub RdPubApp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdPubApp.CheckedChanged
        ' Without this exit, loading a type 1 connection would also run the checks below and could
        ' switch it to rdXA on an empty server or a failed query.
        If Not Visible Then Exit Sub
        If Not RdPubApp.Checked Then
            PubAppList.Visible = False
        ElseIf XASrv.Text = "" Then
            MsgBox("Please enter/select a target machine", MsgBoxStyle.Exclamation)
            ' The red marker lasts until XASrv's text changes, when XASrv_TextChanged clears it.
            XASrv.BackColor = Color.Red
            rdXA.Checked = True
        ElseIf GetListPubApps(Me, PubAppList, ProgressBar1, Browser1) <> 4 Then
            MsgBox("Error: could not get the list of published applications", MsgBoxStyle.Exclamation)
            rdXA.Checked = True
        Else
            PubAppList.Visible = True
        End If
    End Sub

    Private Sub XASrv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XASrv.TextChanged
        XASrv.BackColor = Color.Empty
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' An empty target keeps the dialog open and nothing is saved.
        If XASrv.Text = "" Then
            MsgBox("Please enter/select a target machine", MsgBoxStyle.Exclamation)
            XASrv.BackColor = Color.Red
        ElseIf SaveConnection() Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the dialog's values to the connection's key, under the names that
    ''' PropertiesToolStripMenuItem_Click and SaveICAFile4CustomICA read.
    ''' </summary>
    Protected Overridable Function SaveConnection() As Boolean
        DebugNote("CustomICA : saving " & ConnectionName.Text)
        Try
            ' CreateSubKey opens the key when it exists, so saving overwrites its values in place,
            ' and Using closes it even when a write throws.
            Using rkey As RegistryKey = Registry.CurrentUser.CreateSubKey(HKCU & "\" & ConnectionName.Text)
                rkey.SetValue("server", XASrv.Text)
                rkey.SetValue("XML", XMLPort.Text)
                ' Checkbox states are stored as the text True or False, which the properties
                ' reader converts back when assigning to Checked.
                rkey.SetValue("protocol", Browser1.Checked.ToString)
                ' Codes 0, 1 and 2 match the Select Case in PropertiesToolStripMenuItem_Click;
                ' with none of the three checked, type keeps its earlier value.
                If rdXA.Checked Then rkey.SetValue("type", 0, RegistryValueKind.DWord)
                If RdPubApp.Checked Then rkey.SetValue("type", 1, RegistryValueKind.DWord)
                If rdXD.Checked Then rkey.SetValue("type", 2, RegistryValueKind.DWord)
                rkey.SetValue("pubappname", PubAppList.Text)
                rkey.SetValue("BypassLB", DisableLB.Checked.ToString)
                rkey.SetValue("SecureICA", SecureICA.Text)
                rkey.SetValue("display", DisplaySize.Text)
                rkey.SetValue("screenp100", ScreenP100.Text)
                rkey.SetValue("color", DisplayColor.Text)
                rkey.SetValue("DesktopViewer", EnableDesktopViewer.Checked.ToString)
                rkey.SetValue("CDM", CDM.Checked.ToString)
                rkey.SetValue("CPM", CPM.Checked.ToString)
                rkey.SetValue("SR", EnableSR.Checked.ToString)
                rkey.SetValue("SSO", BtnSSO.Checked.ToString)
                rkey.SetValue("proxy", ProxyMode.Checked.ToString)
                ' Numbers are stored as text, so a KBTimer of 50 is saved as "50".
                rkey.SetValue("KBTimer", KBTimer.Value.ToString)
                rkey.SetValue("MTimer", MouseTimer.Value.ToString)
                rkey.SetValue("SLRM", SLRMouse.Checked.ToString)
                rkey.SetValue("SLRT", SLRText.Checked.ToString)
                rkey.SetValue("PrintScreen", PrintScreen.Checked.ToString)
                rkey.SetValue("BitmapCache", BitmapCaching.Checked.ToString)
                ' Without a folder the value is left out: the properties read "none" and the launch "".
                If BitmapLocation.Checked Then rkey.SetValue("BitmapLocation", BitmapLocationFolder.Text) Else rkey.DeleteValue("BitmapLocation", False)
                rkey.SetValue("bitmapsize", BitmapCacheSize.Value.ToString)
                rkey.SetValue("CDMRO", CDMReadOnly.Checked.ToString)
                rkey.SetValue("CDML", CDMDriveList.Text)
                ' A stored True makes the properties reader show CDMDriveList.
                rkey.SetValue("disabledrive", CDMDisableDrives.Checked.ToString)
                rkey.SetValue("CAM", CAM.Checked.ToString)
                rkey.SetValue("CAMLevel", CAMLevel.Text)
            End Using
            Return True
        Catch ex As Exception
            DebugNote("ERROR - Could not write value to registry key " & HKCU & "\" & ConnectionName.Text & " " & ex.Message)
            MsgBox("Error : Could not save the connection", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class

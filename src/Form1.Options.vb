' Event handlers for the form's options area. Checkboxes enable or show the controls that depend
' on them. Pressing Enter in the server, password or domain box starts a session through
' LaunchICASession when a target is given; otherwise it turns the server list red. DisableOptions
' switches options and the tab pages at indexes 3 and 4 off while a password is present, parking
' the pages in colRemovedTabs, and puts them back when the password is empty. Leaving TabPage4
' copies hotkey combo choices into HKShift and HKchar.
Imports AxWFICALib
Imports System.IO
Imports Microsoft.Win32
Imports WFICALib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The cache size box can only be edited while the new-size option is ticked.
    ''' </summary>
    Private Sub BitmapCacheSizeNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapCacheSizeNew.CheckedChanged
        If (BitmapCacheSizeNew.Checked = True) Then
            BitmapCacheSize.Enabled = True
        Else
            BitmapCacheSize.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' CAMLevel follows CAM, so a level can only be chosen while CAM is on.
    ''' </summary>
    Private Sub CAM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM.CheckedChanged
        If (CAM.Checked = True) Then
            CAMLevel.Enabled = True
        Else
            CAMLevel.Enabled = False
        End If
    End Sub

    Private Sub WinKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WinKey.CheckedChanged
        If (WinKey.Checked = True) Then
            WinKeyChoice.Enabled = True
        Else
            WinKeyChoice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The drive list is hidden rather than disabled, so it takes no space on the page when the
    ''' sub-option is off.
    ''' </summary>
    Private Sub CDMDisableDrives_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDMDisableDrives.CheckedChanged
        If (CDMDisableDrives.Checked = True) Then
            CDMDriveList.Visible = True
        Else
            CDMDriveList.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turning CDM on or off always resets the disable-drives sub-option to unchecked, so it never
    ''' carries over a stale choice.
    ''' </summary>
    Private Sub CDM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDM.CheckedChanged
        If CDM.Checked = True Then
            CDMDisableDrives.Enabled = True
            CDMDisableDrives.Checked = False
        Else
            CDMDisableDrives.Enabled = False
            CDMDisableDrives.Checked = False
            ' This is set explicitly because clearing CDMDisableDrives only raises its
            ' CheckedChanged (and hides the list) if it was checked before.
            CDMDriveList.Visible = False
        End If
    End Sub



    ''' <summary>
    ''' Enter here behaves the same as Enter in the domain and password boxes: it launches when a
    ''' target is present, and otherwise warns and marks the server list red.
    ''' </summary>
    Private Sub SrvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SrvList.KeyDown
        If e.KeyCode = Keys.Enter Then
            If SrvList.Text <> "" Then
                LaunchICASession("")
            Else
                MsgBox("Please enter/select a target machine", MsgBoxStyle.Information)
                SrvList.BackColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking another server clears the red warning, selects rdXA and drops the published
    ''' application entries listed so far.
    ''' </summary>
    Private Sub SrvList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SrvList.SelectedIndexChanged

        SrvList.BackColor = Color.Empty
        rdXA.Checked = True
        PubAppList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Typing clears the warning like a selection does, but it leaves PubAppList as it is.
    ''' </summary>
    Private Sub SrvList_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrvList.TextChanged
        SrvList.BackColor = Color.Empty
        rdXA.Checked = True
    End Sub

    Private Sub Pwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pwd.KeyDown
        ' KeyDown fires before the key's character reaches Text, so this check sees the password
        ' as it was. Pwd_Leave repeats the check with the final text.
        DisableOptions()
        If e.KeyCode = Keys.Enter Then
            If SrvList.Text <> "" Then
                LaunchICASession("")
            Else
                MsgBox("Please enter/select a target machine", MsgBoxStyle.Information)
                SrvList.BackColor = Color.Red
            End If
        End If
    End Sub

    Private Sub Pwd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pwd.Leave
        DisableOptions()
    End Sub


    ''' <summary>
    ''' The branch is chosen only by whether Pwd.Text is non-empty. The first branch disables the
    ''' options listed and moves two tab pages out of the control; the second re-enables everything
    ''' and adds the pages back.
    ''' </summary>
    Private Sub DisableOptions()
        If Pwd.Text <> "" Then
            'no icofile=wfcrun32.exe "file.ica" form
            'any options except -RELOGIN, not valid with Launch ICO
            DebugNote("will use ICO, disable many options  not supported")
            BtnSSO.Enabled = False
            CDMReadOnly.Enabled = False
            CDMDynamic.Enabled = False
            CDMDisableDrives.Enabled = False
            PrintScreen.Enabled = False
            CPMProperties.Enabled = False
            WinKey.Enabled = False
            WinKeyChoice.Visible = False
            GroupBox7.Enabled = False
            GroupBox9.Enabled = False
            EnableDesktopViewer.Enabled = False
            BtnSave.Enabled = False
            BtnCreateICA.Enabled = False
            Try
                ' The pages are taken by position, so whichever pages sit at indexes 3 and 4 at
                ' that moment are removed and stored under their own names.
                Dim TP4 As TabPage = TabControl1.TabPages(3)
                Dim TP5 As TabPage = TabControl1.TabPages(4)
                colRemovedTabs.Add(TP4, TP4.Name)
                colRemovedTabs.Add(TP5, TP5.Name)
                TabControl1.Controls.Remove(TP4)
                TabControl1.Controls.Remove(TP5)


            Catch Exp As Exception
                DebugNote("ERROR: Could not restore tab, maybe because it wasn't removed first " & Exp.Message)
            End Try
        Else
            DebugNote("ICO not in use, restore settings")
            BtnSSO.Enabled = True
            BtnSave.Enabled = True
            BtnCreateICA.Enabled = True
            EnableDesktopViewer.Enabled = True
            CDMReadOnly.Enabled = True
            CDMDynamic.Enabled = True
            ' This keeps the same dependency CDM_CheckedChanged applies, instead of enabling the
            ' sub-option unconditionally.
            CDMDisableDrives.Enabled = CDM.Checked
            PrintScreen.Enabled = True
            CPMProperties.Enabled = True
            WinKey.Enabled = True
            WinKeyChoice.Visible = True
            GroupBox7.Enabled = True
            GroupBox9.Enabled = True
            Try
                ' Restoring looks the pages up by the keys TabPage4 and TabPage5, so it only works
                ' when the parked pages carry those names. A lookup failure is just logged.
                TabControl1.Controls.Add(colRemovedTabs.Item("TabPage4"))
                TabControl1.Controls.Add(colRemovedTabs.Item("TabPage5"))
                colRemovedTabs.Remove("TabPage4")
                colRemovedTabs.Remove("TabPage5")
            Catch Exp As Exception
                DebugNote("ERROR: Could not restore tab, maybe because it wasn't removed first " & Exp.Message)
            End Try

        End If
    End Sub

    Private Sub BtnSSO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSSO.CheckedChanged
        ' With SSO checked, the domain, user and password fields cannot be edited.
        If BtnSSO.Checked = True Then
            Domain.Enabled = False
            Username.Enabled = False
            Pwd.Enabled = False
        Else
            Domain.Enabled = True
            Username.Enabled = True
            Pwd.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Enter in the user name moves on to the password box instead of launching.
    ''' </summary>
    Private Sub Username_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Username.KeyDown
        If e.KeyCode = Keys.Enter Then
            Pwd.Focus()
        End If
    End Sub

    Private Sub Domain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Domain.KeyDown
        If e.KeyCode = Keys.Enter Then
            If SrvList.Text <> "" Then
                LaunchICASession("")
            Else
                MsgBox("Please enter/select a target machine", MsgBoxStyle.Information)
                SrvList.BackColor = Color.Red
            End If
        End If
    End Sub

    Private Sub DisplaySize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplaySize.SelectedIndexChanged
        ' The percentage box appears only when the selected text is exactly "Screen Percent".
        If DisplaySize.Text = "Screen Percent" Then
            ScreenP100.Visible = True
        Else
            ScreenP100.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each of the ten rows has its own default index for the shift combo and for the key combo. A
    ''' value is stored only when the selection differs from that default. For example, row 1
    ''' defaults to shift index 2 and key index 16. Choosing shift index 0 stores "0" in HKShift(1),
    ''' while leaving index 2 keeps whatever HKShift(1) already held. Choosing the default again
    ''' does not overwrite an earlier stored value.
    ''' </summary>
    Private Sub TabPage4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Leave
        'Do not save hotkey changes directly because on changes to other tabs, 
        'it will prompt to save when there is no change in the hotkeys
        DebugNote("Check if hotkeys were modified")
        If mShiftHK(1).SelectedIndex <> 2 Then
            HKShift(1) = CStr(mShiftHK(1).SelectedIndex)
        End If
        If mFuncHK(1).SelectedIndex <> 16 Then
            HKchar(1) = CStr(mFuncHK(1).SelectedIndex)

        End If

        If mShiftHK(2).SelectedIndex <> 2 Then
            HKShift(2) = CStr(mShiftHK(2).SelectedIndex)

        End If
        If mFuncHK(2).SelectedIndex <> 14 Then
            HKchar(2) = CStr(mFuncHK(2).SelectedIndex)

        End If

        If mShiftHK(3).SelectedIndex <> 2 Then
            HKShift(3) = CStr(mShiftHK(3).SelectedIndex)

        End If
        If mFuncHK(3).SelectedIndex <> 15 Then
            HKchar(3) = CStr(mFuncHK(3).SelectedIndex)

        End If

        If mShiftHK(4).SelectedIndex <> 1 Then
            HKShift(4) = CStr(mShiftHK(4).SelectedIndex)

        End If
        If mFuncHK(4).SelectedIndex <> 16 Then
            HKchar(4) = CStr(mFuncHK(4).SelectedIndex)

        End If

        If mShiftHK(5).SelectedIndex <> 1 Then
            HKShift(5) = CStr(mShiftHK(5).SelectedIndex)

        End If
        If mFuncHK(5).SelectedIndex <> 15 Then
            HKchar(5) = CStr(mFuncHK(5).SelectedIndex)

        End If

        If mShiftHK(6).SelectedIndex <> 0 Then
            HKShift(6) = CStr(mShiftHK(6).SelectedIndex)

        End If
        If mFuncHK(6).SelectedIndex <> 15 Then
            HKchar(6) = CStr(mFuncHK(6).SelectedIndex)

        End If

        If mShiftHK(7).SelectedIndex <> 0 Then
            HKShift(7) = CStr(mShiftHK(7).SelectedIndex)

        End If
        If mFuncHK(7).SelectedIndex <> 2 Then
            HKchar(7) = CStr(mFuncHK(7).SelectedIndex)

        End If

        If mShiftHK(8).SelectedIndex <> 0 Then
            HKShift(8) = CStr(mShiftHK(8).SelectedIndex)

        End If
        If mFuncHK(8).SelectedIndex <> 3 Then
            HKchar(8) = CStr(mFuncHK(8).SelectedIndex)

        End If

        If mShiftHK(9).SelectedIndex <> 1 Then
            HKShift(9) = CStr(mShiftHK(9).SelectedIndex)

        End If
        If mFuncHK(9).SelectedIndex <> 14 Then
            HKchar(9) = CStr(mFuncHK(9).SelectedIndex)

        End If

        If mShiftHK(10).SelectedIndex <> 1 Then
            HKShift(10) = CStr(mShiftHK(10).SelectedIndex)

        End If
        If mFuncHK(10).SelectedIndex <> 12 Then
            HKchar(10) = CStr(mFuncHK(10).SelectedIndex)

        End If

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' This reads the first selected item, so at least one item must be selected. The "Add ICA
        ' Connection" entry opens the wizard modally; any other item's text is passed to
        ' LaunchICASession.
        If ListView1.SelectedItems.Item(0).Text = "Add ICA Connection" Then
            CustomICAWizard.ShowDialog()
        Else
            ' The AppStarting cursor stays set until LaunchICASession returns.
            Cursor = Cursors.AppStarting
            LaunchICASession(ListView1.SelectedItems.Item(0).Text)
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Selecting a published application only logs it; the choice is read from PubAppList.Text
    ''' elsewhere.
    ''' </summary>
    Private Sub PubAppList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PubAppList.SelectedIndexChanged
        DebugNote("PubApp selected : " & PubAppList.Text)
    End Sub

End Class

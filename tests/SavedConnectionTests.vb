' Saved connections, and the rules their launch rests on.
Public Class SavedConnectionTests
    Implements IDisposable

    Private ReadOnly form As DaltaTo.Form1

    Public Sub New()
        ResetSettings()
        Farm("srv01", "Notepad", "Calculator")
        form = StartForm1()
        form.SrvList.Text = "srv01"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForm1()
    End Sub

    ''' <summary>
    ''' ToList takes a copy, so the result no longer follows later changes to the list view.
    ''' </summary>
    Private Function Listed() As IEnumerable(Of String)
        Return form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
    End Function

    ''' <summary>
    ''' Ticking the published application option fetches srv01's list; the connection is then saved
    ''' and read back under the application's name, not the server's.
    ''' </summary>
    Private Function SaveApplication(ByVal bypass As Boolean) As String
        form.RdPubApp.Checked = True
        form.PubAppList.Text = "Notepad"
        form.DisableLB.Checked = bypass
        form.BtnSave.PerformClick()
        Return File.ReadAllText(SaveICAFile4CustomICA("Notepad"))
    End Function

    ''' <summary>
    ''' The Connections tab is shown first, and only the named item is left selected.
    ''' </summary>
    Private Sub Selected(ByVal name As String)
        form.TabControl1.SelectedTab = form.TabPage5
        form.ListView1.SelectedItems.Clear()
        form.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
    End Sub

    <Fact>
    Public Sub SaveKeepsEveryValueAndListsTheConnection()
        form.KBTimer.Value = 40
        form.ProxyMode.Checked = False
        form.BtnSave.PerformClick()
        Dim saved = Settings().OpenSubKey("srv01")
        ' These are the saved values: 80 is the XML port the form starts with, and 8192 is the
        ' bitmap cache size; a desktop is saved with type 0 and a desktop broker connection with
        ' type 2.
        Assert.Equal({"srv01", "80", "True", "40", "False", "8192"},
                     {"server", "XML", "protocol", "KBTimer", "proxy", "bitmapsize"}.Select(Function(n) CStr(saved.GetValue(n))))
        Assert.Equal(0, saved.GetValue("type"))
        Assert.Contains("srv01", Listed())
        ' Saving the same name again asks once whether to replace it and still lists the name only
        ' once.
        Assert.Equal({"The connection already exists." & vbCrLf & "Do you wish to replace it ?"}, Answering(Sub() form.BtnSave.PerformClick()))
        Assert.Single(Listed().Where(Function(n) n = "srv01"))
        ' A desktop broker connection is saved under its server's name too.
        form.SrvList.Text = "vdi01"
        ' Answering takes the desktop broker warning, so the test does not stop on it.
        Answering(Sub() form.RdXD.Checked = True)
        form.BtnSave.PerformClick()
        Assert.Equal(2, Settings().OpenSubKey("vdi01").GetValue("type"))
        Assert.Contains("vdi01", Listed())
    End Sub

    <Fact>
    Public Sub CommandLineLaunchesASavedConnection()
        form.Browser2.Checked = True
        form.BtnSave.PerformClick()
        ' Flush writes the key out before the program is started with /q:srv01, which reads the
        ' saved connection.
        Settings().OpenSubKey("srv01").Flush()
        Assert.Contains("ICA session srv01: Address=srv01 InitialProgram= BrowserProtocol=UDP BrowserAddress=srv01", RunProgram("/q:srv01"))
    End Sub

    <Fact>
    Public Sub LaunchWritesWhatWasSaved()
        form.Browser2.Checked = True
        form.ProxyMode.Checked = True
        form.BitmapCaching.Checked = True
        form.BtnSave.PerformClick()
        ' Saved by the properties dialog under the name that it reads.
        Settings().OpenSubKey("srv01", True).SetValue("PrintScreen", "True")
        Settings().OpenSubKey("srv01", True).SetValue("WinKey", "True")
        Dim ica = File.ReadAllText(SaveICAFile4CustomICA("srv01"))
        Assert.Contains(Lines("[srv01]", "Address=srv01", "InitialProgram="), ica)
        ' RemoveICAFile=Yes makes the launcher delete the file; with WinKey stored as True, the
        ' passthrough is FullScreenOnly here, unlike the Remote that the main window wrote for
        ' choice 1.
        For Each line In {"RemoveICAFile=Yes", "PersistentCacheEnabled=On", "ProxyType=Auto", "TcpBrowserAddress=srv01", "BrowserProtocol=UDP", "AlwaysSendPrintScreen=On",
                        "TransparentKeyPassthrough=FullScreenOnly"}
            Assert.Contains(line & Environment.NewLine, ica)
        Next
        Assert.DoesNotContain("EnableSSOnThruICAFile", ica)
    End Sub

    <Fact>
    Public Sub SavedApplicationLaunchesOverHttpOnItsOwnOrTheChosenServer()
        ' Without the bypass, the address is the application and the HTTP browser uses the default
        ' port 80; the second save is wrapped in Answering because Notepad already exists and
        ' replacing it brings up a prompt.
        Dim balanced = SaveApplication(False)
        Assert.Contains(Lines("[Notepad]", "Address=Notepad", "InitialProgram=#Notepad"), balanced)
        Assert.Contains(Lines("HttpBrowserAddress=srv01:80"), balanced)
        Assert.Contains(Lines("TWIMode = True"), balanced)
        Answering(Sub() SaveApplication(True))
        Assert.Contains(Lines("[Notepad]", "Address=srv01", "InitialProgram=#Notepad"), File.ReadAllText(SaveICAFile4CustomICA("Notepad")))
    End Sub

    <Fact>
    Public Sub MissingConnectionGivesAnError()
        ' An unsaved name gives the string ERROR instead of a path, and double-clicking a listed
        ' item with no key shows one message.
        Assert.Equal("ERROR", SaveICAFile4CustomICA("ghost"))
        form.ListView1.Items.Add("ghost", 1)
        Selected("ghost")
        Assert.Equal({"Could not create ICA file"}, Answering(Sub() Raise(form.ListView1, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheKeyAndTheEntry()
        form.BtnSave.PerformClick()
        Selected("srv01")
        form.DeleteToolStripMenuItem.PerformClick()
        Assert.Null(Settings().OpenSubKey("srv01"))
        Assert.DoesNotContain("srv01", Listed())
    End Sub

    ' Renames a listed connection through the Connections tab menu; returns what the dialogs showed.
    Private Function Rename(ByVal name As String, ByVal newName As String) As List(Of String)
        ' The rename box is answered by filling its only TextBox and pressing its AcceptButton.
        Selected(name)
        Return Answering(Sub() form.RenameToolStripMenuItem.PerformClick(),
                         Sub(box)
                             box.Controls.OfType(Of TextBox)().Single().Text = newName
                             box.AcceptButton.PerformClick()
                         End Sub)
    End Function

    <Fact>
    Public Sub RenameMovesTheKey()
        ' Names of their own: Mono's registry keeps, for this process, the key that REG.EXE deletes.
        form.SrvList.Text = "ren01"
        ' A value other than the default is saved, so the test can check that it reached the
        ' renamed key.
        form.KBTimer.Value = 70
        form.BtnSave.PerformClick()
        Settings().OpenSubKey("ren01").Flush()
        form.SrvList.Text = "ren02"
        form.BtnSave.PerformClick()
        Settings().OpenSubKey("ren02").Flush()
        Rename("ren01", "office")
        Assert.Contains("office", Listed())
        Assert.DoesNotContain("ren01", Listed())
        Assert.Equal("70", Settings().OpenSubKey("office").GetValue("KBTimer"))
        ' REG.EXE deletes the old key without being waited for; the key list is read from disk.
        For i As Integer = 1 To 100
            If Not Settings().GetSubKeyNames().Contains("ren01") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({"office", "ren02"}, Settings().GetSubKeyNames().OrderBy(Function(n) n))
        ' Onto an existing name the values are replaced, with no prompt to wait on; a new casing
        ' is no new key, so the connection is kept and the rename refused.
        Assert.DoesNotContain("Error : Could not rename the connection", Rename("ren02", "office"))
        ' After the rename onto an existing name, office holds ren02's values, so its launch
        ' prints the ren02 section.
        Assert.Contains("ICA session ren02:", RunProgram("/q:office"))
        Assert.Contains("Error : Could not rename the connection", Rename("office", "OFFICE"))
        Assert.Contains("ICA session ren02:", RunProgram("/q:office"))
    End Sub

End Class

' The properties dialog, the wizard and About.
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test starts from the state
    ''' the constructor sets up, and Dispose closes it again.
    ''' </summary>
    Private ReadOnly form As DaltaTo.Form1

    ''' <summary>
    ''' srv01 is saved first so that the Connections tab, which is selected last, already lists a
    ''' connection for Properties to open; srv02's applications are given as Paint then Calculator,
    ''' which lets a later test see them come back sorted.
    ''' </summary>
    Public Sub New()
        ResetSettings()
        Farm("srv01", "Notepad")
        Farm("srv02", "Paint", "Calculator")
        form = StartForm1()
        form.SrvList.Text = "srv01"
        form.BtnSave.PerformClick()
        form.TabControl1.SelectedTab = form.TabPage5
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForm1()
    End Sub

    ' Opens the Connections tab menu's Properties of a saved connection and answers the dialog.
    Private Function Properties(ByVal answer As Action(Of DaltaTo.CustomICAProp), Optional ByVal name As String = "srv01") As List(Of String)
        ' The selection is cleared first so that the named connection is the only one selected
        ' when the menu item acts on the selection.
        form.ListView1.SelectedItems.Clear()
        form.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
        ' Answering runs the first action and hands each dialog that appears to the second one,
        ' which must close it; the dialog is cast because the Properties item is expected to open
        ' a CustomICAProp.
        Return Answering(Sub() form.PropertiesToolStripMenuItem.PerformClick(), Sub(dialog) answer(CType(dialog, DaltaTo.CustomICAProp)))
    End Function

    <Fact>
    Public Sub PropertiesShowTheConnectionAndSaveTheEdits()
        Dim shownServer As String = Nothing
        ' The answer both records what the dialog showed and edits it, so one run checks the
        ' loading and the saving of the same connection.
        Properties(Sub(dialog)
                       shownServer = dialog.XASrv.Text
                       dialog.XASrv.Text = "srv09"
                       dialog.DisplaySize.Text = "1280x1024"
                       dialog.PrintScreen.Checked = True
                       dialog.CDMDisableDrives.Checked = True
                       dialog.BitmapCacheSize.Value = 4096
                       dialog.BitmapCacheSizeNew.Checked = True
                       dialog.BtnOK.PerformClick()
                   End Sub)
        Assert.Equal("srv01", shownServer)
        Dim ica = File.ReadAllText(SaveICAFile4CustomICA("srv01"))
        Assert.Contains(Lines("[srv09]", "Address=srv09"), ica)
        ' Resolution lines are written with spaces around the equals sign, unlike Address=, so the
        ' expected text keeps them.
        Assert.Contains(Lines("DesiredHRes = 1280", "DesiredVRes = 1024"), ica)
        Assert.Contains(Lines("AlwaysSendPrintScreen=On"), ica)
        ' The next connection shows its own values, not those left in the dialog.
        form.SrvList.Text = "srv02"
        Raise(form.BtnSave, "Click")
        Dim ticked As Boolean() = Nothing
        Properties(Sub(dialog)
                       ticked = {dialog.CDMDisableDrives.Checked, dialog.BitmapCacheSizeNew.Checked}
                       dialog.BtnCancel.PerformClick()
                   End Sub, "srv02")
        ' Both boxes were ticked for srv01 in the first dialog, so False here shows that the
        ' second dialog was filled from srv02's saved values.
        Assert.Equal({False, False}, ticked)
    End Sub

    <Fact>
    Public Sub CancelWritesNothing()
        Properties(Sub(dialog)
                       dialog.XASrv.Text = "srv09"
                       dialog.BtnCancel.PerformClick()
                   End Sub)
        ' After Cancel, the key still holds the server that was saved in the constructor, not the
        ' srv09 typed into the dialog.
        Assert.Equal("srv01", Settings().OpenSubKey("srv01").GetValue("server"))
    End Sub

    <Fact>
    Public Sub PropertiesListTheApplicationsOfTheirOwnServer()
        Dim listed As String() = Nothing
        Properties(Sub(dialog)
                       ' The server is changed before the published application option is ticked,
                       ' so the list comes from srv02's farm; Calculator before Paint shows that
                       ' the list is sorted.
                       dialog.XASrv.Text = "srv02"
                       dialog.RdPubApp.Checked = True
                       listed = dialog.PubAppList.Items.Cast(Of String)().ToArray()
                       dialog.BtnCancel.PerformClick()
                   End Sub)
        Assert.Equal({"Calculator", "Paint"}, listed)
    End Sub

    <Fact>
    Public Sub WizardAddsAConnectionThatLaunches()
        ' Double-clicking the first listed item is expected to open the wizard, as the cast inside
        ' the answer requires.
        form.ListView1.Items(0).Selected = True
        Answering(Sub() Raise(form.ListView1, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)),
                  Sub(dialog)
                      Dim wizard = CType(dialog, DaltaTo.CustomICAWizard)
                      wizard.ConnectionName.Text = "paint"
                      wizard.XASrv.Text = "srv02"
                      wizard.XMLPort.Text = "8080"
                      wizard.RdPubApp.Checked = True
                      wizard.PubAppList.Text = "Paint"
                      wizard.BtnOK.PerformClick()
                  End Sub)
        Assert.Contains("paint", form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        ' The launch prints InitialProgram as the application name with a leading # and joins the
        ' browser address from the server and the XML port typed into the wizard.
        Assert.Contains("ICA session Paint: Address=Paint InitialProgram=#Paint BrowserProtocol=HTTPonTCP BrowserAddress=srv02:8080",
                        RunProgram("/q:paint"))
    End Sub

    <Fact>
    Public Sub WizardRefusesAnEmptyServer()
        Dim tries As Integer = 0
        form.ListView1.Items(0).Selected = True
        ' The answer runs once for each dialog: on the first try only a name is given and OK is
        ' pressed, which brings up the message; the wizard is then shown again and the second try
        ' cancels it.
        Dim shown = Answering(Sub() form.OpenToolStripMenuItem.PerformClick(),
                              Sub(dialog)
                                  Dim wizard = CType(dialog, DaltaTo.CustomICAWizard)
                                  tries += 1
                                  wizard.ConnectionName.Text = "nowhere"
                                  If tries = 1 Then wizard.BtnOK.PerformClick() Else wizard.BtnCancel.PerformClick()
                              End Sub)
        Assert.Contains("Please enter/select a target machine", shown)
        ' The refused wizard must leave no key for the name it was given.
        Assert.Null(Settings().OpenSubKey("nowhere"))
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Dim shown As String() = Nothing
        Answering(Sub() form.BtnAbout.PerformClick(),
                  Sub(dialog)
                      Dim about = CType(dialog, DaltaTo.About)
                      shown = {about.LabelProductName.Text, about.LabelVersion.Text}
                      about.BtnOK.PerformClick()
                  End Sub)
        ' The About box is expected to show the full four-part assembly version, after the word
        ' Version.
        Assert.Equal({"DaltaTo", "Version " & GetType(DaltaTo.Form1).Assembly.GetName().Version.ToString()}, shown)
    End Sub

End Class

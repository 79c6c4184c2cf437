Imports Microsoft.Win32

Public Class CustomICAWizard

    Private Sub CustomICAWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same choices that Form1 starts with.
        SecureICA.SelectedIndex = 0
        DisplaySize.SelectedIndex = 7
        DisplayColor.SelectedIndex = 3
        CAMLevel.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' A new connection needs a name that no saved connection has. Once saved, it is listed on
    ''' Form1's Connections tab.
    ''' </summary>
    Protected Overrides Function SaveConnection() As Boolean
        If ConnectionName.Text = "" OrElse Registry.CurrentUser.OpenSubKey(HKCU & "\" & ConnectionName.Text) IsNot Nothing Then
            DebugNote("CustomICA : no new name for the connection")
            MsgBox("Please enter a name that no saved connection has", MsgBoxStyle.Exclamation)
            Return False
        End If
        If Not MyBase.SaveConnection() Then Return False
        Form1.ListView1.Items.Add(ConnectionName.Text, 1)
        Return True
    End Function

End Class

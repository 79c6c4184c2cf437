<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomICAWizard
    Inherits CustomICAProp

    'NOTE: The following procedure is required by the Windows Form Designer
    'The wizard holds the controls of CustomICAProp; only the name can be typed here.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ConnectionName
        '
        Me.ConnectionName.ReadOnly = False
        '
        'CustomICAWizard
        '
        Me.Name = "CustomICAWizard"
        Me.Text = "Add ICA Connection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
